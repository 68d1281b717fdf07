Imports FCLib

''' <summary>
''' The GetCombodata function below supplies the combo text and value that the
''' Iデータ_提供サービス計画_訪問看護指示書以降 interface asks for; loading, saving and deleting override the cデータ_基本
''' hooks.
''' </summary>
Public Class cデータ_提供サービス計画書_訪問看護記録書Ⅰ
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降

    ''' <summary>
    ''' Assigned from a table-wide maximum in SaveData_Lock直後 when the record is new. Returned by
    ''' Pk_key, and written into FK_記録書Ⅰ基準 of every public-expense child row this record inserts,
    ''' which s_Load公費 then filters on.
    ''' </summary>
    Public PK_記録書Ⅰ基準 As Integer              '訪問看護記録書Ⅰテーブルのキー
    Public Property _pBase基本情報 As cデータ_提供サービス計画書_基本
    ''' <summary>
    ''' On a new save it is copied from _pBase指示書情報.PK_指示書基準; GetCombodata compares it with PK_指示書基準
    ''' to find the parent instruction and its numbers.
    ''' </summary>
    Public FK_指示書基準 As Integer '訪問看護指示書テーブルの外部キー
    ''' <summary>
    ''' Read only when isNew: SaveData_Ado copies its key and number from it and then sets it to
    ''' Nothing, and SaveData_Lock直後 uses its key to scope the record-number maximum. The face-sheet
    ''' header gets its instruction data through a parameter instead.
    ''' </summary>
    Public Property _pBase指示書情報 As cデータ_提供サービス計画書_訪問看護指示書
    ''' <summary>
    ''' Filled from the attached instruction on a new save; the printed and combo numbers use the
    ''' instruction number passed in or found in the instruction array instead of this field.
    ''' </summary>
    Public 指示書番号 As Integer

    Public 対象年月 As Date
    Public レコード削除情報 As String
    Public 更新ユーザー情報 As String

    Public FK_利用者 As String
    Public 利用者_氏名 As String
    ''' <summary>
    ''' Third part of the printed and combo number "No.PP-II-RR", formatted "0#". SaveData_Lock直後
    ''' assigns it as the next value within the user and instruction pair when an instruction is
    ''' attached, otherwise across the whole table.
    ''' </summary>
    Public 記録書Ⅰ番号 As Integer
    Public 作成日 As Date
    Public 作成者 As String
    ''' <summary>
    ''' In the first-visit record a default date leaves the cell blank; otherwise the date is
    ''' printed with 初回訪問年月日_時刻 appended directly, with no separator.
    ''' </summary>
    Public 初回訪問年月日 As Date
    Public 初回訪問年月日_時刻 As String
    Public 主介護者 As String
    Public 主介護者_テキスト As String
    Public 主介護者_健康状態 As String
    Public 主介護者_備考 As String
    Public 主介護者_仕事 As String
    Public 主介護者_仕事_テキスト As String
    Public 介護_被保険者番号 As String
    Public 介護_要介護度 As String
    Public 介護_支給限度額 As String
    Public 介護_要介護認定期間_開始 As Date
    Public 介護_要介護認定期間_終了 As Date
    Public 医療_保険種類 As String
    Public 医療_本人_家族 As String
    Public 医療_保険者番号 As String
    Public 医療_保険者名 As String
    Public 医療_記号_番号 As String
    Public 医療_有効期間_開始 As Date
    Public 医療_有効期間_終了 As Date
    ''' <summary>
    ''' Printed only when non-zero; zero gives an empty cell.
    ''' </summary>
    Public 医療_給付割合 As Integer
    Public 主訴 As String
    Public 既往症 As String
    Public 既往症_テキスト As String
    Public 入院歴 As String
    Public 入院歴_テキスト As String
    Public 輸血歴 As String
    Public 輸血歴_テキスト As String
    Public 感染症 As String
    Public 感染症_テキスト As String
    Public アレルギー As String
    Public アレルギー_テキスト As String
    Public 既往症_その他_テキスト As String
    Public 内服薬 As String
    Public 食事 As String
    Public 食事_経口経管 As String
    Public 食事_治療食 As String
    Public 食事_嚥下 As String
    Public 排泄 As String
    Public 排泄_ポータブル便器の使用 As String
    Public 排泄_問題点 As String
    Public 整容 As String
    Public 整容_問題点 As String
    Public 着替 As String
    Public 着替_問題点 As String
    Public 入浴 As String
    Public 入浴_問題点 As String
    Public 移動 As String
    Public 移動_問題点 As String
    Public 意思疎通 As String
    Public 意思疎通_言語障害 As String
    Public 意思疎通_失語 As String
    Public 意思疎通_難聴 As String
    ''' <summary>
    ''' Passed to PrintCell家族図, which draws it inside the 500-high family-structure box on the face
    ''' sheet.
    ''' </summary>
    Public 家族図 As String
    Public フィジカルアセスメント As String
    Public xy As String
    Public 主たる傷病名１ As String
    Public 主たる傷病名２ As String
    Public 主たる傷病名３ As String
    Public 主たる傷病名_別途 As String
    Public 寝たきり度 As String
    Public 認知障害の状況 As String
    Public 利用サービス_その他 As String
    ''' <summary>
    ''' The Boolean fields whose names contain 利用サービス are found by reflection in _My利用サービス. The
    ''' printed label is each field name minus its first 7 characters, so renaming one of these
    ''' fields changes what is printed.
    ''' </summary>
    Public 利用サービス_訪問介護 As Boolean
    Public 利用サービス_訪問入浴介護 As Boolean
    Public 利用サービス_訪問看護 As Boolean
    Public 利用サービス_訪問リハビリテーション As Boolean
    Public 利用サービス_居宅療養管理指導 As Boolean
    Public 利用サービス_通所介護 As Boolean
    Public 利用サービス_通所リハビリテーション As Boolean
    Public 利用サービス_短期入所生活介護 As Boolean
    Public 利用サービス_短期入所療養介護 As Boolean
    Public 利用サービス_行政 As Boolean
    Public 利用サービス_民生委員 As Boolean
    Public 利用サービス_往診 As Boolean
    ''' <summary>
    ''' Contains その他 and is Boolean, so _My利用サービス does not print it under its own name. When it is
    ''' True, the free text in 利用サービス_その他 becomes the label.
    ''' </summary>
    Public 利用サービス_その他_有無 As Boolean
    Public 介護_保険者番号 As String
    Public 介護_保険者名 As String
    Public 居住環境_福祉用具_テキスト As String
    Public 居住環境_住宅改修_テキスト As String
    Public 居住環境_居室寝室 As String
    Public 居住環境_浴室 As String
    Public 居住環境_トイレ As String
    ''' <summary>
    ''' Printed as the body under the heading 看護方針, at the end of the first-visit record.
    ''' </summary>
    Public 看護指針 As String
    ''' <summary>
    ''' Compared for the exact strings "2.あり" and "1.なし". Any other value prints both boxes
    ''' unchecked.
    ''' </summary>
    Public 居住環境_福祉用具の利用 As String
    ''' <summary>
    ''' Compared for the exact strings "必要" and "不要". Any other value prints both boxes unchecked.
    ''' </summary>
    Public 居住環境_住宅改修の要否 As String
    Public トイレ As String
    Public 居住環境_その他 As String
    Public 依頼目的 As String
    Public フェイスシート_備考 As String
    Public バイタル_体温 As String
    Public バイタル_脈拍 As String
    Public バイタル_呼吸 As String
    Public バイタル_血圧_高 As String
    Public バイタル_血圧_低 As String
    Public バイタル_酸素 As String
    Public バイタル_体重 As String
    Public バイタル_体重_小数点以下 As String
    Public バイタル_メモ As String
    Public 関連機関１_名称 As String
    Public 関連機関１_担当者 As String
    Public 関連機関１_TEL As String
    Public 関連機関１_FAX As String
    Public 関連機関２_名称 As String
    Public 関連機関２_担当者 As String
    Public 関連機関２_TEL As String
    Public 関連機関２_FAX As String
    Public 訪問前状況 As String
    ''' <summary>
    ''' The three addition flags are tested with InStr. A value containing "あり" checks 有, and "あり"
    ''' is tested before "なし". Empty or Nothing checks neither box, since InStr then returns 0.
    ''' </summary>
    Public 加算有無_退院時共同指導 As String
    Public 加算有無_重症者 As String
    Public 加算有無_２４時間 As String
    ''' <summary>
    ''' Boolean fields containing 紹介先 are collected by _My紹介先. Each label is the field name minus
    ''' its first 4 characters, with the first "_" turned into "(" and a ")" added.
    ''' </summary>
    Public 紹介先_医療機関_大学系 As Boolean
    Public 紹介先_医療機関_病院 As Boolean
    Public 紹介先_医療機関_診療所 As Boolean
    Public 紹介先_ケアマネジャー As Boolean
    Public 紹介先_行政_区役所 As Boolean
    Public 紹介先_行政_保健所 As Boolean
    Public xz As Boolean
    Public 紹介先_行政_保健センター As Boolean
    Public 紹介先_行政_支援センター As Boolean
    ''' <summary>
    ''' When True, _My紹介先 adds 紹介先_その他_テキスト as an extra checked label. The String field is not
    ''' picked up by the Boolean-only reflection filter.
    ''' </summary>
    Public 紹介先_その他 As Boolean
    Public 紹介先_その他_テキスト As String
    Public 訪問者 As String
    Public 訪問職種 As String
    Public 現病歴等 As String

    ''' <summary>
    ''' Exposes the table key for callers that work through the common interface.
    ''' </summary>
    Public ReadOnly Property Pk_key As Integer
        Get
            Return PK_記録書Ⅰ基準
        End Get
    End Property


    ''' <summary>
    ''' Builds the combo entry for this record from the matching instruction row. The value is 更新キー
    ''' and the text is "No" followed by the plan, instruction and record numbers, each formatted
    ''' "0#", plus the first-visit date in parentheses. For example, plan 1, instruction 2, record 3
    ''' gives "No01-02-03 (date) ". A number of 100 or more prints all its digits, because "0#" sets
    ''' only a two-digit minimum.
    ''' </summary>
    Public Function GetCombodata(arrayデータ_基本情報() As cデータ_提供サービス計画書_基本情報_訪問看護, arrayデータ_指示書() As cデータ_提供サービス計画書_訪問看護指示書) As FCLib.cComboData Implements Iデータ_提供サービス計画_訪問看護指示書以降.GetCombodata
        Dim lngNo As Integer = 0
        Dim lng指示書No As Integer = 0
        Dim Str適用期間 As String
        ' Linear search in which the first row whose PK_指示書基準 equals FK_指示書基準 wins. With no match,
        ' both numbers stay 0.
        For Each row In arrayデータ_指示書
            If FK_指示書基準 = row.PK_指示書基準 Then
                lng指示書No = row.指示書番号
                lngNo = row.計画書番号
                Exit For
            End If
        Next
        Dim Str仮計画書 As String = "No"
        ' No matching instruction, or a match whose 指示書番号 is 0, yields an empty text and value
        ' pair rather than a partly numbered entry.
        If lng指示書No = 0 Then
            Return New FCLib.cComboData("", "")
        End If

        ' IIf evaluates both arguments, so the date formatting call runs even when the date is
        ' null; only the chosen result is kept. A null date shows a blank year-month-day template
        ' instead.
        Str適用期間 = IIf(mAdo.isNullDate(初回訪問年月日), "   年　月　日", fc.d日付関係.和暦年号のみ簡略YMD(初回訪問年月日))

        ' The trailing space after ")" is part of the combo text, so code that matches this text
        ' has to include it.
        Return New FCLib.cComboData(Str仮計画書 & Format(mAdo.Null2Int(lngNo), "0#") & "-" & Format(mAdo.Null2Int(lng指示書No), "0#") & "-" & Format(mAdo.Null2Int(記録書Ⅰ番号), "0#") & " (" & Str適用期間 & ") ", 更新キー)
    End Function

    ''' <summary>
    ''' Returns the runtime type, so a subclass reports its own type, not this class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    ''' <summary>
    ''' Shared across all instances and empty at first; MyPublicFieldList fills it on first use and
    ''' returns the same array afterwards.
    ''' </summary>
    Private Shared mPublicFieldList() As Reflection.FieldInfo = {}
    Public ReadOnly Property MyPublicFieldList() As Reflection.FieldInfo()
        Get
            ' UBound of the empty initial array is -1, so this runs on the first call only. A
            ' throwaway instance made through the parameterless constructor supplies the type, and
            ' GetFields returns the public fields, instance and shared, in an order that .NET does
            ' not guarantee.
            If UBound(mPublicFieldList) < 0 Then
                mPublicFieldList = (New cデータ_提供サービス計画書_訪問看護記録書Ⅰ).GetType.GetFields
            End If
            Return mPublicFieldList
        End Get
    End Property

    '**************************************************
    Public Sub New()
        ' The parameterless constructor passes no item list and fixes the table name, then runs
        ' the same ModifyList registrations as the full constructor.
        Me.New(Nothing, "T_サービス計画_提供_訪問看護記録書Ⅰ")
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        ' The base constructor runs first with the given list and table. The ten names that follow
        ' are then handed to ModifyList one by one, in this order.
        MyBase.New(itemList, tblName)
        Me.ModifyList("PK_記録書Ⅰ基準")
        Me.ModifyList("記録書Ⅰ番号")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者_氏名")
        Me.ModifyList("FK_指示書基準")
        Me.ModifyList("主たる傷病名１")
        Me.ModifyList("主たる傷病名２")
        Me.ModifyList("主たる傷病名３")
        Me.ModifyList("主たる傷病名_別途")
        Me.ModifyList("初回訪問年月日_時刻")
    End Sub

    '*******************************************************************************
    'ロード後に行う処理
    '*******************************************************************************
    Public Overrides Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        ' The base load fills the fields. If it fails, the method returns False and the user name
        ' is left unrefreshed.
        If MyBase.LoadData_Ado(adoObj) = False Then Return False

        利用者_氏名 = mCashManager.Get利用者情報(FK_利用者).simei

        ' The display name comes from mCashManager keyed by FK_利用者, so it reflects the cache at
        ' load time rather than the stored 利用者_氏名 column.
        Return True
    End Function

    ''' <summary>
    ''' Replaces _pCls公費リスト with a new list, dropping any unsaved in-memory items. It reads the
    ''' child rows of this record and user in ascending PK_記録書Ⅰ_公費 order.
    ''' </summary>
    Public Sub s_Load公費()
        Me._pCls公費リスト = New List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費)
        ' Single quotes in the user key are doubled so the key can sit inside a quoted SQL
        ' literal. The record key is an Integer and goes in unquoted.
        Dim strWHERE As String = String.Format("[FK_記録書Ⅰ基準]={0} and [FK_利用者]='{1}'", Me.PK_記録書Ⅰ基準, Replace(Me.FK_利用者, "'", "''"))
        Dim koumoku As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費
        ' SelectAll is iterated like a recordset cursor; each row's columns go into the
        ' constructor in the order the 公費 class expects.
        For Each row As FCLib.cAdo In New SelectAll("T_サービス計画_提供_訪問看護記録書Ⅰ_公費", strWHERE, "[PK_記録書Ⅰ_公費] asc", Nothing)
            koumoku = New cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費(row.GetString("更新キー"), row.GetString("法別番号"), row.GetString("公費名称"), _
                                                                row.GetString("負担者番号"), row.GetString("受給者番号"), row.GetString("給付率"), _
                                                                row.GetDate("期間_開始"), row.GetDate("期間_終了"), row.GetInt("PK_記録書Ⅰ_公費"))

            ' Freshly loaded items are marked as not modified, so SaveData_Ado skips them unless
            ' something later sets _IsUpdate to True.
            koumoku._IsUpdate = False
            Me._pCls公費リスト.Add(koumoku)
        Next
    End Sub
    '*******************************************************************************
    '更新直前に行う処理 
    '*******************************************************************************
    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean

        ' A new record takes its instruction key and number from the attached instruction object.
        ' The reference is then cleared, whether or not one was attached.
        If isNew Then
            If Me._pBase指示書情報 IsNot Nothing Then
                Me.FK_指示書基準 = Me._pBase指示書情報.PK_指示書基準
                Me.指示書番号 = Me._pBase指示書情報.指示書番号
            End If
            Me._pBase指示書情報 = Nothing
        End If

        ' The owning user is always overwritten with the currently selected user, and the name is
        ' refreshed from the cache before the base class writes the row.
        Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        Me.利用者_氏名 = mCashManager.Get利用者情報(Me.FK_利用者).simei
        ' The main row is written before any child row. A base failure returns False with no
        ' public-expense rows touched.
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False

        Const CONST_ADOTBLNAME As String = "T_サービス計画_提供_訪問看護記録書Ⅰ_公費"
        Dim strWHERE As String = ""
        ' A Nothing or empty list skips the update and insert pass entirely; deletions below still
        ' run.
        If Not Me._pCls公費リスト Is Nothing AndAlso 0 < Me._pCls公費リスト.Count Then
            Dim strNewキー As Integer = 0
            ' The maximum child key is taken per user, not per record, so new child keys continue
            ' the user's sequence. With an existing maximum of 7, the next two inserts get 8 and
            ' 9.
            Dim str最大キーSQL As String = String.Format("Select Max([PK_記録書Ⅰ_公費]) As [最大番号] From [{0}] where [FK_利用者] = '{1}'", CONST_ADOTBLNAME, Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"))
            adoObj.GetRs(str最大キーSQL)
            ' If the query returns no row, strNewキー stays 0 and the first insert uses key 0.
            If adoObj.EOF = False Then
                ' &H80000000 is the Integer literal -2147483648 (Integer.MinValue). The code
                ' treats that returned value as "no rows yet" and starts numbering at 1.
                If &H80000000 = adoObj.GetInt("最大番号") Then
                    strNewキー = 1
                Else
                    strNewキー = adoObj.GetInt("最大番号") + 1
                End If
            End If
            Dim mbln更新 As Boolean = False
            For Each koumoku As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 In Me._pCls公費リスト
                mbln更新 = False
                ' Only items flagged _IsUpdate are written, each either as an update of the row
                ' with the same 更新キー or as a new row.
                If koumoku._IsUpdate = True Then
                    'KEYがあるか調べる(既に保存されているか調べる)
                    strWHERE = String.Format("[更新キー] = '{0}' ", Replace(koumoku.更新キー, "'", "''"))
                    ' SelectUpdate yields the rows matching the 更新キー. Only the first match is
                    ' rewritten, Exit For stops there, and mbln更新 records that a row existed.
                    For Each row_提供Base As FCLib.cAdo In New SelectUpdate(CONST_ADOTBLNAME, strWHERE, adoObj)
                        ' 更新処理
                        row_提供Base.SetString("法別番号", koumoku.法別番号)
                        row_提供Base.SetString("公費名称", koumoku.公費名称)
                        row_提供Base.SetString("負担者番号", koumoku.負担者番号)
                        row_提供Base.SetString("受給者番号", koumoku.受給者番号)
                        row_提供Base.SetString("給付率", koumoku.給付率)
                        row_提供Base.SetDate("期間_開始", koumoku.期間_開始)
                        row_提供Base.SetDate("期間_終了", koumoku.期間_終了)
                        row_提供Base.Update()
                        mbln更新 = True
                        Exit For

                    Next
                    ' No stored row carries this 更新キー, so the item is inserted under the next key
                    ' from the per-user sequence, and the key is also written back onto the
                    ' in-memory item.
                    If mbln更新 = False Then
                        '新規作成
                        koumoku.PK_記録書Ⅰ_公費 = strNewキー

                        ' SelectAppend is iterated once: Append opens a new row, every column
                        ' including FK_記録書Ⅰ基準 and 更新キー is set, Update commits, and Exit For leaves
                        ' the loop.
                        For Each row_提供Base As FCLib.cAdo In New SelectAppend(CONST_ADOTBLNAME, adoObj)
                            row_提供Base.Append()
                            row_提供Base.SetString("FK_利用者", Me.FK_利用者)
                            row_提供Base.SetInt("PK_記録書Ⅰ_公費", koumoku.PK_記録書Ⅰ_公費)
                            row_提供Base.SetInt("FK_記録書Ⅰ基準", Me.PK_記録書Ⅰ基準)
                            row_提供Base.SetString("法別番号", koumoku.法別番号)
                            row_提供Base.SetString("公費名称", koumoku.公費名称)
                            row_提供Base.SetString("負担者番号", koumoku.負担者番号)
                            row_提供Base.SetString("受給者番号", koumoku.受給者番号)
                            row_提供Base.SetString("給付率", koumoku.給付率)
                            row_提供Base.SetDate("期間_開始", koumoku.期間_開始)
                            row_提供Base.SetDate("期間_終了", koumoku.期間_終了)
                            row_提供Base.SetString("更新キー", koumoku.更新キー)

                            row_提供Base.Update()
                            ' The counter moves on only after a successful insert, so consecutive
                            ' inserts in one save get consecutive keys.
                            strNewキー += 1
                            Exit For
                        Next
                    End If
                End If
            Next
        End If
        ' Deletions run after the inserts and updates. Each item is matched by 更新キー; an item with
        ' no stored row is passed over silently.
        If Not Me._pClsDELETE公費リスト Is Nothing AndAlso 0 < Me._pClsDELETE公費リスト.Count Then
            For Each koumoku As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 In Me._pClsDELETE公費リスト
                'KEYがあるか調べる(既に保存されているか調べる)
                strWHERE = String.Format("[更新キー] = '{0}' ", Replace(koumoku.更新キー, "'", "''"))
                For Each row_提供Base As FCLib.cAdo In New SelectUpdate(CONST_ADOTBLNAME, strWHERE, adoObj)
                    ' 削除処理
                    row_提供Base.Delete()
                    row_提供Base.Update()
                    Exit For
                Next
            Next
        End If

        'キャッシュが有効の場合で最新の情報を取得する
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)

        ' The user-level cache is refreshed after both child passes, so it sees the final state of
        ' this save.
        Return True
    End Function
    ''' <summary>
    ''' Runs only for a new record. It takes the primary key from the table-wide maximum with an
    ''' empty filter, then the record number from Get最大_計画基準番号_改 on 記録書Ⅰ番号.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        Dim whereSTR As String = ""
        whereSTR = ""
        If isNew Then
            ' whereSTR is still empty here, so the primary key is drawn from the whole table.
            Me.PK_記録書Ⅰ基準 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護記録書Ⅰ", "PK_記録書Ⅰ基準", True, whereSTR)
            ' With no instruction attached the filter stays empty and the record number is drawn
            ' from the whole table. Otherwise it is limited to the selected user and that
            ' instruction's key.
            If Me._pBase指示書情報 Is Nothing Then
            Else
                whereSTR = String.Format("[FK_利用者] = '{0}' And [FK_指示書基準] ='{1}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), Me._pBase指示書情報.PK_指示書基準)
            End If
            Me.記録書Ⅰ番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護記録書Ⅰ", "記録書Ⅰ番号", False, whereSTR)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Deletes the main row through the base class, then deletes this record's public-expense rows.
    ''' A base failure returns False before any child is touched.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        ' Reloads the children from the database, so the rows deleted are the stored ones, not
        ' whatever was in memory.
        Me.s_Load公費()
        Const CONST_ADOTBLNAME As String = "T_サービス計画_提供_訪問看護記録書Ⅰ_公費"
        Dim strWHERE As String

        ' Each stored child is deleted by its 更新キー. Every matching row goes, since this loop has
        ' no Exit For.
        If Not Me._pCls公費リスト Is Nothing AndAlso Me._pCls公費リスト.Count > 0 Then
            strWHERE = ""
            For Each cls公費 As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 In Me._pCls公費リスト
                strWHERE = String.Format("[更新キー] = '{0}'", Replace(cls公費.更新キー, "'", "''"))
                For Each row_base公費 As FCLib.cAdo In New SelectUpdate(CONST_ADOTBLNAME, strWHERE, Nothing)
                    ' 削除処理
                    row_base公費.Delete()
                    row_base公費.Update()
                Next
            Next
        End If
        ' The user-level cache is refreshed after the deletions.
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True
    End Function

    ''' <summary>
    ''' Running count of rows used on the current page. The face sheet starts it at 11 and the
    ''' first-visit record at 0. Each page break resets it to 0, and f_ChangePage_複数行対応でない項目 sets it
    ''' to the rows of the block that moved.
    ''' </summary>
    Private Int1ページ目書き込み行 As Integer = 0
    ' ヘッダーやタイトル行を考慮し実際に書き込み可能な行数
    Public Property Int2ページ目以降行数 As Integer = 60
    ' ヘッダーやタイトル行を考慮し実際に書き込み可能な行数
    Private Function Int書き込み可能行数(ByVal Page数 As Integer) As Integer
        ' Page 1 allows 55 rows, later pages Int2ページ目以降行数 (60 by default), minus the rows used. On
        ' page 1 with 11 used the result is 44. On page 2 with 65 used it is -5, and a negative
        ' value is how callers detect overflow.
        If Page数 = 1 Then
            Return 55 - Me.Int1ページ目書き込み行
        End If
        Return Me.Int2ページ目以降行数 - Me.Int1ページ目書き込み行
    End Function
    ''' <summary>
    ''' Characters per line used to wrap the physical-assessment body, which is cut at 10 lines.
    ''' </summary>
    Public Property Intフィジカルアセスメント横文字数 As Integer = 24
    '記録書Ⅰヘッダー印刷設定実施
    Private Sub s_PrintHeader(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護,
                              ByVal printWidth As Integer,
                              ByRef pdList As List(Of c印刷_Cell),
                              ByVal PageNo As Integer,
                              ByVal 印刷種別 As Integer,
                              ByVal i指示書番号 As Integer,
                              ByVal iIsヘッダー印刷なし As Boolean,
                              ByVal iIsフェイスシート As Boolean,
                              Optional iShiziData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing)
        ' Stamps the header on one page list: an optional created date, the user name,
        ' "No.PP-II-RR", created date and author in the top-right column, the doctor block on
        ' face-sheet page 1, and the page number at the foot. It is called once per finished page
        ' and once for the open page, after the body is complete.
        Dim nullCells As c印刷_Cell
        Dim cel As c印刷_Cell
        Dim tateOfset As Integer
        ' Page 1 of print types 1 and 2 starts the header 350 lower and adds a tri-fold guide
        ' line. Every other page starts at 0.
        If PageNo = 1 And (印刷種別 = 1 Or 印刷種別 = 2) Then
            tateOfset = 350
            Call Print三つ折り線ガイド(printWidth, pdList)
        Else
            tateOfset = 0
        End If
        ' Suppressing the header skips the date, name, number, created date and author cells. The
        ' face-sheet doctor block and the page number are still printed.
        If iIsヘッダー印刷なし = True Then
            GoTo SkipWork
        End If

        ' The out-of-frame created date comes from a shared print setting, not from this record,
        ' and prints at the top-left only when that setting holds a date.
        If FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) = False Then
            cel = New c印刷_Cell : pdList.Add(cel)
            With cel
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False
                If FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) = True Then
                    .Text1 = " 作成年月日　　　年　　月　　日"
                Else
                    .Text1 = " 作成年月日　" & fc.d日付関係.和暦YMD(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日)
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .width = 500 : .left = 0 : .top = tateOfset : .height = 50
            End With
        End If

        ' The name cell starts at left 1300. The cells below it are made with CellCopy downward
        ' and inherit its font, alignment and left edge.
        cel = New c印刷_Cell : pdList.Add(cel)
        With cel
            .NoFrame = True
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .left = 1300

            Dim PtLeft As Integer = .left
            If PageNo = 1 And (印刷種別 = 1 Or 印刷種別 = 2) Then
                .top = tateOfset + 20
            Else
                .top = 0
            End If
            .height = 30 : .width = 50 : .Text1 = "利用者:"
            ' The name is passed through ConvertSecretString under the personal-information print
            ' option before the "様" honorific is appended, and the one-line helper fits it from
            ' 120 right of the label to the page edge.
            Dim strName As String = m印刷処理.append敬称_様など(ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei, 0), "様", True)
            nullCells = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, cel, strName, 0, 0, 0, .left + 120, printWidth - .left - 120)

        End With

        cel = cel.CellCopy(cel, pdList, en.印刷セル_コピー方向.下)
        With cel
            ' Example: plan 1, instruction 2, record 3 prints "No.  01 - 02 - 03". The instruction
            ' number comes from the parameter, not from the record's own field.
            .Text1 = "No." & Space(2) & Format(kd.計画書番号, "0#") & Space(1) & "-" & Space(1) & Format(mAdo.Null2Int(i指示書番号), "0#") & Space(1) & "-" & Space(1) & Format(記録書Ⅰ番号, "0#")

        End With
        cel = cel.CellCopy(cel, pdList, en.印刷セル_コピー方向.下)
        If mAdo.isNullDate(Me.作成日) = False Then
            cel.Text1 = "作成日:" & fc.d日付関係.和暦YMD(Me.作成日)
        Else
            cel.Text1 = "作成日:"
        End If
        cel = cel.CellCopy(cel, pdList, en.印刷セル_コピー方向.下)
        ' The author cell is filled by the shared helper, which receives Me.作成者.
        cel.Text1 = "作成者:"
        Call Abstract提供サービス計画書_印刷_訪問看護.s_Print右上のヘッダー情報_作成者(cel, pdList, Me.作成者)
SkipWork:
        'フェイスシート　主治医欄Cellの項目を作る
        If iIsフェイスシート AndAlso 1 = PageNo Then
            Dim pCell, pCell2 As c印刷_Cell
            cel = New c印刷_Cell
            Dim str主治医_医療機関 As String
            If iShiziData Is Nothing Then
                iShiziData = New cデータ_提供サービス計画書_訪問看護指示書
            End If
            str主治医_医療機関 = iShiziData.主治医_病院名1
            Dim aryStr() As String
            aryStr = m印刷処理.MakeSentence(str主治医_医療機関, 16, vbCrLf)
            ReDim Preserve aryStr(2)
            cel = cel.CellCopy(cel, pdList, en.印刷セル_コピー方向.下)

            With cel
                .BackColor = Color.White
                .left = 360
                .width = 590
                ' The block sits 512 below the top of the cell it was copied from, at left 360 and
                ' 590 wide.
                .top = .top + 212 + 300
                .height = 70
                .NoFrame = True
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                ' The first hospital name goes in whole; the one-line helper fits it into the cell
                ' width minus 4.
                nullCells = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, cel, str主治医_医療機関, 0, 0, 0, 0, .width - 4)
            End With

            aryStr = m印刷処理.MakeSentence(iShiziData.主治医_医師名, 7, vbCrLf)
            ReDim Preserve aryStr(2)
            aryStr(1) = fc.s文字関係.Mid_半角文字数指定(Replace(iShiziData.主治医_医師名, "　", " "), 17)


            ' The doctor-name cell goes to the right of the hospital cell, then moves another 160
            ' right and narrows to 280.
            cel = cel.CellCopy(cel, pdList, en.印刷セル_コピー方向.右)
            With cel
                pCell = cel
                pCell.left += 160
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .width = 280
                .BackColor = Color.White
            End With
            pCell2 = cel.CellCopy(pdList, en.印刷セル_コピー方向.今居る所)
            With pCell2
                pCell = pCell2
                pCell.top += 14
            End With
            ' The doctor's name is placed by the shared helper in a copy of the cell, 14 lower.
            Call Abstract提供サービス計画書_印刷_訪問看護.s_Setヘッダー_主治医Cell(pdList, pCell2, iShiziData.主治医_医師名)
            pCell2 = cel.CellCopy(pdList, en.印刷セル_コピー方向.今居る所)

            With pCell2
                .FontSet(6, "ＭＳ ゴシック")
                ' A second copy at half height and font size 6 carries the second hospital name,
                ' cut to 28 half-width characters.
                .height = .height / 2
                .Text1 = fc.s文字関係.Mid_半角文字数指定(iShiziData.主治医_病院名2, 28)
            End With
            cel = cel.CellCopy(cel, pdList, en.印刷セル_コピー方向.右)
            With cel
                pCell = cel
                pCell.left += 160
                .FontSet(10, "ＭＳ ゴシック")
                ' The doctor's phone number is masked under the same personal-information option
                ' as the user name.
                .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iShiziData.主治医_TEL)
                .width = 270
            End With
        End If

        ' The page number is centered across the full width at top 2750; PageNo is converted to
        ' text implicitly.
        cel = New c印刷_Cell
        cel = cel.CellCopy(cel, pdList, en.印刷セル_コピー方向.下)
        With cel
            .top = 2750 : .left = 0 : .width = printWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = PageNo
            .NoFrame = True
        End With
    End Sub
    ''' <summary>
    ''' Lays out the face sheet top to bottom. The blocks are purpose and background, family
    ''' structure beside the referral box, pre-visit situation and additions, caregiver, related
    ''' institutions, medical and care insurance side by side, public expense, and notes. Before
    ''' each fixed-height block a row reservation may break the page. Headers are added last.
    ''' </summary>
    Public Sub s_Print_記録書Ⅰ_フェイスシート(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護,
                                              ByVal printWidth As Integer,
                                              ByRef printDataList As List(Of c印刷_Cell),
                                              ByRef RefTop As Integer,
                                              ByVal 印刷種別 As Integer,
                                              ByVal i指示書番号 As Integer,
                                              ByVal iIsヘッダー印刷なし As Boolean,
                                              Optional iShiziData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing)

        Dim kensin As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
        Dim Page数 As Integer = 1
        Const GyoHeight As Integer = 35 '２段の場合６０、１．５段の場合45 ,1段は35
        Dim cel As New c印刷_Cell : printDataList.Add(cel)

        Dim str指示書区分 As String = ""
        ' Only an attached instruction can set the type; the psychiatric type moves the title from
        ' left 900 to 975 and is also passed on to the header.
        If iShiziData IsNot Nothing Then str指示書区分 = iShiziData.指示書区分

        '最初に見出しを印刷する
        With cel
            .FontName = "ＭＳ ゴシック" : .Fontsize = 11 : .NoFrame = True : .BackColor = Color.Empty
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = en.印刷セル_テキスト印刷位置.左 : .top = .top + 130 : .height = GyoHeight + 50
            '精神訪看指示書
            If str指示書区分 = "精神指示書" Then .left = 975 Else .left = 900
            .width = 500 : .Text1 = "(フェイスシート)"
        End With
        ' Page 1 starts with 11 rows counted as used, which leaves 55 - 11 = 44 rows for the body.
        Int1ページ目書き込み行 = 11
        Dim gyoTop As Integer = RefTop
        Dim BodyPageList As New List(Of List(Of c印刷_Cell)), gyoList As New List(Of List(Of m印刷処理.c複数行))
        Dim strList As New List(Of m印刷処理.c複数行), StrMoji As New m印刷処理.c複数行
        Dim Sect As Boolean

        Dim ReInt As Integer
        ReInt = 0
        Dim ReDimInteger(0) As Integer
        ReInt = 0

        strList = New List(Of m印刷処理.c複数行)
        StrMoji = New m印刷処理.c複数行
        With StrMoji
            ' The heading wraps at 18 characters and the body is cut to 3 lines of 36. Both arrays
            ' are then resized to 行数 + 1 because the drawing routines read from index 1 and leave
            ' index 0 unused.
            .見出し = m印刷処理.MakeSentence("依頼目的・訪問開始までの経過", 18, vbCrLf)
            .本文 = 行指定MakeSentence(依頼目的, 36, 3)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            strList.Add(StrMoji)
            gyoList.Add(strList)
        End With
        Dim MasterOffset As Integer = 0
        ' Heading column 200 wide; body width 0 makes the routine use printWidth - 200.
        s_Print記録書Ⅰ_タイプ横(gyoList, printWidth, printDataList, BodyPageList, RefTop, Page数, 0, 200, 0, 0, True)

        '行数計算が可能な場合は Sect が代入されているとページ変更となります
        gyoTop = RefTop
        ' Reserves 13 rows for the family, referral, pre-visit and addition blocks. A page break
        ' sets RefTop to 200 itself; otherwise RefTop is restored to the value saved just before.
        Sect = f_ChangePage_複数行対応でない項目(13, Int1ページ目書き込み行, printDataList, BodyPageList, RefTop, Page数)
        If Sect = False Then
            RefTop = gyoTop
        End If

        ' The family column is 700 wide, and the referral and status columns use printWidth - 700
        ' to its right.
        Dim PCellWidth As Integer = 700
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .top = RefTop : .left = 0 : .width = PCellWidth : .height = GyoHeight + 10
            .FontSet(9, "ＭＳ ゴシック")
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False
            .Text1 = "家族構成"
        End With
        ' RefTop is held at the header top, not its bottom, so the referral box to the right
        ' starts level with 家族構成.
        RefTop = cel.top
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .height = 500 '家族図
            .BackColor = Color.White
        End With

        ' The diagram is drawn 10 below the header top, inside the 500-high white box copied below
        ' the header.
        Call PrintCell家族図(printDataList, Me.家族図, RefTop + 10, 5, 9, 34)
        gyoTop = cel.top + cel.height
        Dim SikokuWidth As Integer = printWidth - PCellWidth
        ' Draws the referral box at the right column with total height 275. It moves RefTop to the
        ' box bottom, and the pre-visit header below is placed there.
        Call s_Print紹介先(kd, printWidth, printDataList, RefTop, PCellWidth, 印刷種別, SikokuWidth, 275)
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)

        With cel
            .top = RefTop
            .left = PCellWidth
            .width = printWidth - .left
            .height = GyoHeight + 10
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = False
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央

            .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .Text1 = "訪問前状況"
        End With


        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .BackColor = Color.White
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' Exact matches only; any other value, including empty, prints all three boxes
            ' unchecked.
            Select Case Me.訪問前状況
                Case "病院"
                    .Text1 = "  ■病院  □施設  □自宅"
                Case "施設"
                    .Text1 = "  □病院  ■施設  □自宅"
                Case "自宅"
                    .Text1 = "  □病院  □施設  ■自宅"
                Case Else
                    .Text1 = "  □病院  □施設  □自宅"
            End Select
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .height = GyoHeight + 10
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "加算"
        End With
        ' The left edge is kept so every addition row starts under the 加算 header at the same
        ' column.
        Dim LeftOfset加算 As Integer = cel.left
        Dim Width加算 As Integer = 350
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .width = Width加算
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = "退院時共同指導加算"
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left
            .BackColor = Color.White
            ' "あり" is tested before "なし", so a value containing both checks 有; empty or Nothing
            ' checks neither.
            .Text1 = IIf(InStr(Me.加算有無_退院時共同指導, "あり") > 0, "  ■有  □無", IIf(InStr(Me.加算有無_退院時共同指導, "なし") > 0, "  □有  ■無", "  □有  □無"))
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = LeftOfset加算
            .width = Width加算
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .Text1 = "特別管理指導加算"
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .BackColor = Color.White
            .width = printWidth - .left
            .Text1 = IIf(InStr(Me.加算有無_重症者, "あり") > 0, "  ■有  □無", IIf(InStr(Me.加算有無_重症者, "なし") > 0, "  □有  ■無", "  □有  □無"))
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = LeftOfset加算
            .width = Width加算
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .Text1 = "24時間体制加算"
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left
            .BackColor = Color.White
            .Text1 = IIf(InStr(Me.加算有無_２４時間, "あり") > 0, "  ■有  □無", IIf(InStr(Me.加算有無_２４時間, "なし") > 0, "  □有  ■無", "  □有  □無"))
        End With


        ' Reserves 3 rows for the caregiver block; without a break the block starts under the last
        ' addition row.
        Sect = f_ChangePage_複数行対応でない項目(3, Int1ページ目書き込み行, printDataList, BodyPageList, RefTop, Page数)
        If Sect = False Then
            RefTop = cel.top + cel.height
        End If
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .top = RefTop : .left = 0 : .width = printWidth
            .height = GyoHeight + 10 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "介護者の状況"
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            ' The 主介護者 label spans two rows, so the health-status row below starts right of it.
            .width = 200 : .height = ((GyoHeight + 10) * 2) : .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.左 : .Text1 = "主介護者"

        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left : .BackColor = Color.White
            .height = GyoHeight + 10
            Select Case Me.主介護者
                Case "家族"
                    .Text1 = "■家族□親戚□友人□在宅サービス"
                Case "親戚"
                    .Text1 = "□家族■親戚□友人□在宅サービス"
                Case "友人"
                    .Text1 = "□家族□親戚■友人□在宅サービス"
                Case "在宅サービス"
                    ' Only the in-home service choice prints the free text, in parentheses.
                    .Text1 = "□家族□親戚□友人■在宅サービス (" & Me.主介護者_テキスト & ")"
                Case Else
                    .Text1 = "□家族□親戚□友人□在宅サービス"

            End Select
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .width = 200 : .height = (GyoHeight + 10) : .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .Text1 = "健康状態"
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 500 : .BackColor = Color.White
            Select Case Me.主介護者_健康状態
                Case "良好"
                    .Text1 = "■良好□普通□やや悪い□悪い"
                Case "普通"
                    .Text1 = "□良好■普通□やや悪い□悪い"
                Case "やや悪い"
                    .Text1 = "□良好□普通■やや悪い□悪い"
                Case "悪い"
                    .Text1 = "□良好□普通□やや悪い■悪い"
                Case Else
                    .Text1 = "□良好□普通□やや悪い□悪い"
            End Select

        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 200 : .height = (GyoHeight + 10) : .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .Text1 = "仕事の有無"
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left
            .BackColor = Color.White

            ' When work is "あり", the free text is printed between 有 and 無.
            .Text1 = IIf(InStr(Me.主介護者_仕事, "あり") > 0, "■有　(" & Me.主介護者_仕事_テキスト & ")　□無", _
                                 IIf(InStr(Me.主介護者_仕事, "なし") > 0, "□有　■無", "□有　□無"))
        End With
        ' Marks the bottom of the caregiver block as the start of the notes block.
        RefTop = cel.top + cel.height
        Dim _Int1ページ目の書き込み可能数 As Integer = 0
        Dim _Int1ページ目の書き込み可能行 As Integer = 0

        ' Remaining rows on the current page. Zero or less means the page is full, and the full
        ' later-page count is used instead.
        _Int1ページ目の書き込み可能数 = Int書き込み可能行数(Page数)
        If 0 >= _Int1ページ目の書き込み可能数 Then
            _Int1ページ目の書き込み可能数 = Int2ページ目以降行数
        End If
        ' Clamped to 1 or 2 body lines: 44 remaining gives 2, 1 remaining gives 1, and a full page
        ' (now 60) gives 2.
        _Int1ページ目の書き込み可能行 = Math.Min(2, Math.Max(1, _Int1ページ目の書き込み可能数))

        gyoList = New List(Of List(Of m印刷処理.c複数行))
        strList = New List(Of m印刷処理.c複数行)
        StrMoji = New m印刷処理.c複数行


        With StrMoji
            .見出し = m印刷処理.MakeSentence("　備考", 3, vbCrLf)
            .本文 = 行指定MakeSentence(主介護者_備考, 49, _Int1ページ目の書き込み可能行)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)

            strList.Add(StrMoji)
            gyoList.Add(strList)
        End With

        s_Print記録書Ⅰ_タイプ横(gyoList, printWidth, printDataList, BodyPageList, RefTop, Page数, 0, 200, 0, 0, True)

        '行数計算が可能で Sect が代入されているとページ変更となります
        gyoTop = RefTop
        ' Reserves 3 rows for the related-institution header and its two rows.
        Sect = f_ChangePage_複数行対応でない項目(3, Int1ページ目書き込み行, printDataList, BodyPageList, RefTop, Page数)
        If Sect = False Then
            RefTop = gyoTop
        End If

        '3行見出し登録

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.今居る所)
        ' The related-institution block spans the full width at the current top.
        With cel
            .top = RefTop : .left = 0 : .width = printWidth
            .height = GyoHeight + 10 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "関連機関"
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .width = 40 : .height = GyoHeight + 20
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = "１"
        End With

        '本文１行目
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 780 : .BackColor = Color.White : .Text1 = "名称：" & 関連機関１_名称
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            ' Contact person, phone and fax pass through ConvertSecretString; the institution name
            ' is printed as stored.
            .width = 400 : .Text1 = "担当者：" & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 関連機関１_担当者)
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 300 : .Text1 = "TEL：" & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 関連機関１_TEL)
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 300 : .Text1 = "FAX：" & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 関連機関１_FAX)

        End With

        '本文２行目
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = 40 : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .BackColor = mBrivariaModule.mPrintBackColor_Gray : .Text1 = "２"
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 780 : .BackColor = Color.White : .Text1 = "名称：" & 関連機関２_名称
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 400 : .Text1 = "担当者：" & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 関連機関２_担当者)
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 300 : .Text1 = "TEL：" & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 関連機関２_TEL)
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 300 : .Text1 = "FAX：" & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 関連機関２_FAX)

        End With

        ' 医療保険
        Sect = f_ChangePage_複数行対応でない項目(5, Int1ページ目書き込み行, printDataList, BodyPageList, RefTop, Page数)
        ' Reserves 5 rows for the insurance block; without a break it starts under the second
        ' institution row.
        If Sect = False Then
            RefTop = cel.top + cel.height
        End If


        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            ' The medical column is 1050 wide; the care-insurance column fills the rest of the
            ' line to its right.
            .top = RefTop : .left = 0 : .width = 1050 : .height = GyoHeight + 10 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "医療保険"
        End With


        '医療記入欄の最上部
        RefTop = cel.top


        '保険者名
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        ' The medical fields run down the left column, and RefTop keeps the header's top so the
        ' care column can start level with it.
        With cel
            .Text1 = "保険者名" : .width = 200
            .BackColor = mBrivariaModule.mPrintBackColor_Gray : .TextAlignH = en.印刷セル_テキスト印刷位置.左
        End With

        '保険者名
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 850 : .Text1 = Me.医療_保険者名 : .BackColor = Color.White
        End With

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
        '２行目
        '保険種類
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .Text1 = "保険種類" : .width = 200
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 300
            ' The type prints only when non-empty, followed by 本人 or 家族 in parentheses.
            If "" <> Me.医療_保険種類 Then .Text1 = Me.医療_保険種類 & "(" & Me.医療_本人_家族 & ")"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左 : .BackColor = Color.White
        End With

        '保険者
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .Text1 = "保険者番号" : .width = 200 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .Text1 = Me.医療_保険者番号 : .width = 350 : .BackColor = Color.White
        End With

        '記号・番号
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .Text1 = "記号・番号" : .width = 200 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            ' The symbol and number pass through ConvertSecretString like other personal
            ' identifiers.
            .width = 665 : .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 医療_記号_番号) : .BackColor = Color.White
        End With

        '給付割合
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .Text1 = "給付割合" : .width = 135 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 50
            ' Zero prints an empty cell rather than "0".
            .Text1 = IIf(0 <> mAdo.Null2Int(Me.医療_給付割合), Me.医療_給付割合, "")
            .BackColor = Color.White
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .Text1 = "有効期間" : .width = 200 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .FontName = "ＭＳ ゴシック"
            Dim strStart As String, strEnd As String
            ' A null start or end prints a blank year-month-day template on its own side of "～".
            If mAdo.isNullDate(Me.医療_有効期間_開始) = False Then
                strStart = fc.d日付関係.和暦YMD(Me.医療_有効期間_開始)
            Else
                strStart = "　　　年　月　日"
            End If
            If mAdo.isNullDate(Me.医療_有効期間_終了) = False Then
                strEnd = fc.d日付関係.和暦YMD(Me.医療_有効期間_終了)
            Else
                strEnd = "　　　年　月　日"
            End If
            .Text1 = strStart & "～" & strEnd
            .width = 850 : .BackColor = Color.White
        End With
        '右側の介護保険欄
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        ' The care-insurance header goes right of the last medical cell, moved back up to the
        ' medical header's top, and its width runs to the page edge.
        With cel
            .top = RefTop : .width = printWidth - .left
            .height = GyoHeight + 10
            .BackColor = mBrivariaModule.mPrintBackColor_Gray : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = "介護保険"
        End With

        '介護保険1段目 
        Dim _LeftOfset介護保険用 As Integer = cel.left
        '  保険者名
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = _LeftOfset介護保険用 : .Text1 = "保険者名" : .width = 200
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .Text1 = 介護_保険者名 : .width = printWidth - .left : .BackColor = Color.White
        End With
        '         保険者番号
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = _LeftOfset介護保険用 : .Text1 = "保険者番号" : .width = 200 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .Text1 = 介護_保険者番号 : .width = printWidth - .left : .BackColor = Color.White
        End With

        '     被保険者番号
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = _LeftOfset介護保険用 : .Text1 = "被保険者番号" : .width = 200 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            ' The insured number is masked under the personal-information print option.
            .width = printWidth - .left : .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 介護_被保険者番号) : .BackColor = Color.White
        End With

        '   有効期間
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = _LeftOfset介護保険用 : .Text1 = "有効期間" : .width = 200 : .BackColor = mBrivariaModule.mPrintBackColor_Gray

        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .FontName = "ＭＳ ゴシック" : Dim strStart As String, strEnd As String
            If mAdo.isNullDate(Me.介護_要介護認定期間_開始) = False Then
                strStart = fc.d日付関係.和暦YMD(Me.介護_要介護認定期間_開始)
            Else
                strStart = "　　　年　月　日"
            End If
            If mAdo.isNullDate(Me.介護_要介護認定期間_終了) = False Then
                strEnd = fc.d日付関係.和暦YMD(Me.介護_要介護認定期間_終了)
            Else
                strEnd = "　　　年　月　日"
            End If
            .Text1 = strStart & "～" & strEnd
            .width = printWidth - .left : .BackColor = Color.White
        End With

        ' The public-expense block starts under the last care row, which lines up with the last
        ' medical row.
        RefTop = cel.top + cel.height
        ' Children are loaded only when the list is Nothing or empty; a non-empty in-memory list
        ' is printed as it is.
        If Me._pCls公費リスト Is Nothing OrElse Me._pCls公費リスト.Count < 1 Then
            Call s_Load公費()
        End If
        ' Rows reserved: one per item plus the header, or 3 when there is none. Two items reserve
        ' 3 rows; zero items also reserve 3.
        Dim gyoSu As Integer = fc.ToInt(IIf(0 = Me._pCls公費リスト.Count, 3, Me._pCls公費リスト.Count + 1).ToString, False)
        Sect = f_ChangePage_複数行対応でない項目(gyoSu, Int1ページ目書き込み行, printDataList, BodyPageList, RefTop, Page数)
        If Sect = False Then
            RefTop = cel.top + cel.height
        End If

        '公費 
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .top = RefTop : .left = 0 : .width = printWidth : .height = GyoHeight + 10 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = "公費"
        End With
        '公費制度名称
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .Text1 = "公費制度名称" : .width = 700 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        '法別番号
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel : .width = 80 : .Text1 = "法別" : End With

        '負担者番号 
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel : .width = 180 : .Text1 = "負担者番号" : End With


        '  受給者番号 
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel : .width = 180 : .Text1 = "受給者番号" : End With


        '給付率 
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel : .width = 100 : .Text1 = "給付率" : End With

        '期間 
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel : .width = printWidth - .left : .Text1 = "期間" : End With
        ' An empty list gets one blank item, so the table prints one empty row.
        If 0 = Me._pCls公費リスト.Count Then
            Dim tmpItem1 As New cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費("", "", "", "", "", "0", Date.MinValue, Date.MinValue, 0)
            Me._pCls公費リスト.Add(tmpItem1)
        End If

        For Each cls公費 As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 In Me._pCls公費リスト
            cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
            With cel
                ' The name is cut to 42 half-width characters to fit the 700-wide column.
                .left = 0 : .Text1 = fc.s文字関係.Mid_半角文字数指定(cls公費.公費名称, 42, True)
                .width = 700 : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .BackColor = Color.White
            End With
            cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
            '法別番号
            With cel
                .width = 80 : .Text1 = cls公費.法別番号
            End With

            '負担者番号 
            cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
            With cel
                .width = 180 : .Text1 = cls公費.負担者番号
            End With


            '  受給者番号 
            cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
            With cel
                .width = 180 : .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, cls公費.受給者番号)
            End With


            '給付率 
            cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
            With cel
                ' An empty rate or one that reads as zero prints blank.
                .width = 100 : If "" <> cls公費.給付率 Then .Text1 = IIf(0 = mAdo.Null2Int(cls公費.給付率), "", cls公費.給付率) Else .Text1 = ""
            End With

            cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
            With cel
                .FontName = "ＭＳ ゴシック" : Dim strStart As String, strEnd As String
                If mAdo.isNullDate(cls公費.期間_開始) = False Then
                    strStart = fc.d日付関係.和暦YMD(cls公費.期間_開始)
                Else
                    strStart = "　　　年　月　日"
                End If
                If mAdo.isNullDate(cls公費.期間_終了) = False Then
                    strEnd = fc.d日付関係.和暦YMD(cls公費.期間_終了)
                Else
                    strEnd = "　　　年　月　日"
                End If
                .Text1 = strStart & "～" & strEnd
                .width = printWidth - .left : .BackColor = Color.White
            End With
        Next

        ' Removes the blank placeholder again. The test is only that the single remaining item has
        ' an empty 更新キー.
        If 1 = Me._pCls公費リスト.Count Then
            If "" = Me._pCls公費リスト(0).更新キー Then Me._pCls公費リスト.Clear()
        End If

        RefTop = cel.top + cel.height

        '備考 
        _Int1ページ目の書き込み可能数 = Int書き込み可能行数(Page数)
        If 0 >= _Int1ページ目の書き込み可能数 Then
            _Int1ページ目の書き込み可能数 = Int2ページ目以降行数
        End If
        _Int1ページ目の書き込み可能行 = Math.Min(2, Math.Max(1, _Int1ページ目の書き込み可能数))

        gyoList = New List(Of List(Of m印刷処理.c複数行))
        strList = New List(Of m印刷処理.c複数行)
        StrMoji = New m印刷処理.c複数行

        With StrMoji
            .見出し = m印刷処理.MakeSentence("　備考", 3, vbCrLf)
            ' The face-sheet notes use the same 1–2 line clamp, computed just above for the page
            ' the public-expense table ended on.
            .本文 = 行指定MakeSentence(フェイスシート_備考, 49, _Int1ページ目の書き込み可能行)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            strList.Add(StrMoji)
            gyoList.Add(strList)
        End With

        s_Print記録書Ⅰ_タイプ横(gyoList, printWidth, printDataList, BodyPageList, RefTop, Page数, 0, 200, 0, 0, True)

        ' Finished pages are numbered from 1 in the order they were closed. The open list gets
        ' Page数, so two breaks give pages 1 and 2 plus the open page 3.
        Dim PageNo As Integer = 1
        For Each pdList As List(Of c印刷_Cell) In BodyPageList
            s_PrintHeader(kd, printWidth, pdList, PageNo, 印刷種別, i指示書番号, iIsヘッダー印刷なし, True, iShiziData)
            PageNo += 1
        Next
        s_PrintHeader(kd, printWidth, printDataList, Page数, 印刷種別, i指示書番号, iIsヘッダー印刷なし, True, iShiziData)
    End Sub


    ''' <summary>
    ''' Lays out the first-visit record: the identity rows and first-visit date, main diseases,
    ''' complaint, history, vital signs with a memo, living environment beside past history,
    ''' medication, special notes, physical assessment with the body figure, ADL, services in use
    ''' and the nursing policy. Headers are added at the end.
    ''' </summary>
    Public Sub s_Print_記録書Ⅰ_初回訪問看護記録(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護,
                                                ByVal printWidth As Integer,
                                                ByRef printDataList As List(Of c印刷_Cell),
                                                ByRef RefTop As Integer,
                                                ByVal 印刷種別 As Integer,
                                                ByVal i指示書番号 As Integer,
                                                ByVal iIsヘッダー印刷なし As Boolean,
                                                Optional iShiziData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing)

        Const GyoHeight As Integer = 35 '２段の場合６０、１．５段の場合45 ,1段は35
        ' This form counts page 1 from 0 and adds one row per identity line below.
        Int1ページ目書き込み行 = 0
        Dim Sect As Boolean

        Dim cel As New c印刷_Cell : printDataList.Add(cel)

        Dim str指示書区分 As String = ""
        If iShiziData IsNot Nothing Then str指示書区分 = iShiziData.指示書区分

        '最初に見出しを印刷する
        With cel
            .FontName = "ＭＳ ゴシック" : .Fontsize = 11 : .NoFrame = True : .BackColor = Color.Empty
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = en.印刷セル_テキスト印刷位置.左 : .top = .top + 130 : .height = GyoHeight + 50
            '精神訪看指示書
            If str指示書区分 = "精神指示書" Then .left = 975 Else .left = 900
            .width = 500 : .Text1 = "(初回訪問看護記録)"
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = False
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .height = GyoHeight + 10 : .left = 0 : .width = 210 : .Text1 = "利用者氏名"
        End With
        Dim nullCells As c印刷_Cell

        ' Width for the name and nurse cells, growing with the page: a printWidth of 2000 gives
        ' 250 + 700 = 950.
        Dim hole As Integer = 250 + (printWidth - 1300)
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .BackColor = Color.Transparent : .width = hole
            Dim strName As String = m印刷処理.append敬称_様など(ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.利用者_氏名), "様", True)

            ' The helper tries the name on one line first and splits it over two lines when it
            ' does not fit.
            nullCells = c印刷_Cell.f_create枠内印刷_氏名など_1行優先後2行分割(printDataList, cel, strName, 0, 4, " ", 4)
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 150 : .Text1 = "要介護度" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            ' The care level comes from the basic-information object kd, not from this record.
            .width = 150 : .Text1 = kd.要介護度 : .BackColor = Color.White
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 180 : .Text1 = "寝たきり度" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 120 : .Text1 = Me.寝たきり度 : .BackColor = Color.White
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 120 : .Text1 = "認知症" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = 120 : .Text1 = Me.認知障害の状況 : .BackColor = Color.White
        End With
        Me.Int1ページ目書き込み行 += 1
        RefTop = cel.top + cel.height

        '看護者等名
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .NoFrame = False : .left = 0 : .Text1 = "看護師等氏名" : .width = 210
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        Dim tmpCell As c印刷_Cell
        With cel
            .width = hole : .NoFrame = True


            ' The visiting nurse's name uses the same one-line-then-two-line helper inside a
            ' frameless cell.
            tmpCell = c印刷_Cell.f_create枠内印刷_氏名など_1行優先後2行分割(printDataList, cel, Me.訪問者, 0, 4, " ", 4)
            .BackColor = Color.White
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .NoFrame = False : .Text1 = "訪問職種" : .width = 150
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left : .Text1 = Me.訪問職種
            .BackColor = Color.White
        End With
        Me.Int1ページ目書き込み行 += 1
        RefTop = cel.top + cel.height

        '初回訪問年月日
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .NoFrame = False : .left = 0 : .Text1 = "初回訪問年月日" : .width = 300
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left
            ' A default date prints nothing, not even the time. Otherwise the time text is
            ' appended straight after the formatted date.
            If Me.初回訪問年月日 = Nothing Then
            Else
                .Text1 = fc.d日付関係.和暦YMD(Me.初回訪問年月日)
                If "" <> Me.初回訪問年月日_時刻 Then
                    .Text1 &= Me.初回訪問年月日_時刻
                End If
            End If
            .BackColor = Color.White
        End With
        Me.Int1ページ目書き込み行 += 1


        RefTop = cel.top + cel.height


        Dim cel推定区分 As c印刷_Cell

        Dim BodyPageList As New List(Of List(Of c印刷_Cell))             '用紙ブロックごとのCellList
        Dim gyoList As New List(Of List(Of m印刷処理.c複数行))
        Dim strList As New List(Of m印刷処理.c複数行)
        Dim StrMoji As New m印刷処理.c複数行

        Dim ReInt As Integer
        ReInt = 0
        Dim ReDimInteger(0) As Integer
        ReInt = 0
        Dim Page数 As Integer = 0

        strList = New List(Of m印刷処理.c複数行)
        StrMoji = New m印刷処理.c複数行
        StrMoji.見出し = m印刷処理.MakeSentence("主たる傷病名", 3, vbCrLf)
        Dim strDarto As String = ""

        ' Each disease name is padded with full-width spaces to 11 characters, so the (1), (2) and
        ' (3) entries line up. A 4-character name gets 7 spaces, an empty one gets 11, and 11 or
        ' more characters get none.
        Dim TabStr As Integer = 11

        If "" = Me.主たる傷病名１ Then
            strDarto = "（１）" & fc.s文字関係.RepeatString(TabStr, "　")
        ElseIf TabStr > Len(Me.主たる傷病名１) Then
            strDarto = "（１）" & Me.主たる傷病名１ & fc.s文字関係.RepeatString(TabStr - Len(Me.主たる傷病名１), "　")
        Else
            strDarto = "（１）" & Me.主たる傷病名１
        End If
        If "" = Me.主たる傷病名２ Then
            strDarto &= "（２）" & fc.s文字関係.RepeatString(TabStr, "　")
        ElseIf TabStr > Len(Me.主たる傷病名２) Then
            strDarto &= "（２）" & Me.主たる傷病名２ & fc.s文字関係.RepeatString(TabStr - Len(Me.主たる傷病名２), "　")
        Else
            strDarto &= "（２）" & Me.主たる傷病名２
        End If
        If "" = Me.主たる傷病名３ Then
            strDarto &= "（３）" & fc.s文字関係.RepeatString(TabStr, "　")
        ElseIf TabStr > Len(Me.主たる傷病名３) Then
            strDarto &= "（３）" & Me.主たる傷病名３ & fc.s文字関係.RepeatString(TabStr - Len(Me.主たる傷病名３), "　")
        Else
            strDarto &= "（３）" & Me.主たる傷病名３
        End If
        If "" <> Me.主たる傷病名_別途 Then
            ' The extra disease text starts on its own line, and the whole string is wrapped at 47
            ' characters.
            StrMoji.本文 = fc.s文字関係.MakeSentence(strDarto & vbCrLf & Me.主たる傷病名_別途, 47, vbCrLf, False, False)
        Else
            StrMoji.本文 = fc.s文字関係.MakeSentence(strDarto, 47, vbCrLf, False, False)
        End If
        ReDim Preserve StrMoji.見出し(StrMoji.行数)
        ReDim Preserve StrMoji.本文(StrMoji.行数)
        strList.Add(StrMoji)
        gyoList.Add(strList)
        Dim MasterOffset As Integer = 0
        ' Page numbering for this form starts at 1 before the first block is placed.
        Page数 = 1
        ' Heading column 150 wide for the disease block; later blocks here use 350.
        s_Print記録書Ⅰ_タイプ横(gyoList, printWidth, printDataList, BodyPageList, RefTop, Page数, 0, 150, 0, 0, True)

        '主訴
        gyoList = New List(Of List(Of m印刷処理.c複数行))
        strList = New List(Of m印刷処理.c複数行)
        StrMoji = New m印刷処理.c複数行

        StrMoji.見出し = m印刷処理.MakeSentence("主訴", 6, vbCrLf)
        '本文
        StrMoji.本文 = 行指定MakeSentence(Me.主訴, 36, 2)

        ReDim Preserve StrMoji.見出し(StrMoji.行数)
        ReDim Preserve StrMoji.本文(StrMoji.行数)

        strList.Add(StrMoji)
        gyoList.Add(strList)
        s_Print記録書Ⅰ_タイプ横(gyoList, printWidth, printDataList, BodyPageList, RefTop, Page数, 0, 350, 0, 0, True)

        '現病歴など
        gyoList = New List(Of List(Of m印刷処理.c複数行))
        strList = New List(Of m印刷処理.c複数行)
        StrMoji = New m印刷処理.c複数行
        ' The heading wording and wrap width depend on whether the attached instruction is
        ' psychiatric.
        If str指示書区分 = "精神指示書" Then
            StrMoji.見出し = m印刷処理.MakeSentence("現往歴/病識/療養状況/介護状況 生活歴　等", 15, vbCrLf)
        Else
            StrMoji.見出し = m印刷処理.MakeSentence("現病歴/既往歴/療養状況/介護状況 生活歴　等", 16, vbCrLf)
        End If
        '本文
        StrMoji.本文 = 行指定MakeSentence(Me.現病歴等, 36, 2)

        ReDim Preserve StrMoji.見出し(StrMoji.行数)
        ReDim Preserve StrMoji.本文(StrMoji.行数)

        strList.Add(StrMoji)

        gyoList.Add(strList)
        s_Print記録書Ⅰ_タイプ横(gyoList, printWidth, printDataList, BodyPageList, RefTop, Page数, 0, 350, 0, 0, True)

        '行数計算が可能な場合は Sect が代入されているとページ変更となります
        Dim gyoTop As Integer = RefTop
        ' Reserves 4 rows for the vital-sign header and its three rows.
        Sect = f_ChangePage_複数行対応でない項目(4, Int1ページ目書き込み行, printDataList, BodyPageList, RefTop, Page数)
        If Sect = False Then
            RefTop = gyoTop
        End If

        Dim _col1width As Integer = 150
        Dim _col2width_25lineps As Integer = 285

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .top = RefTop : .left = 0 : .width = printWidth
            .height = GyoHeight + 10 : .Text1 = "バイタルサイン"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        ' Holds the Y just below the vital header, where the memo cell on the right starts.
        Dim _GazouGawaLeft As Integer = cel.top + cel.height
        '脈拍1行目
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = _col1width : .Text1 = "脈拍" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = _col2width_25lineps
            ' The value is padded with spaces and cut to 10 characters before the unit, so the
            ' units line up; "72" prints as "72" plus 8 spaces, then "回／分".
            .Text1 = Mid(Me.バイタル_脈拍 & fc.s文字関係.RepeatString(10, " "), 1, 10) & "回／分"
            .BackColor = Color.White
        End With

        '呼吸
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = _col1width : .Text1 = "呼吸" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = _col2width_25lineps
            .Text1 = Mid(Me.バイタル_呼吸 & fc.s文字関係.RepeatString(10, " "), 1, 10) & "回／分"
            .BackColor = Color.White
        End With

        '血圧
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = _col1width : .Text1 = "血圧" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = _col2width_25lineps
            ' Both pressure values are printed as stored, with no padding.
            .Text1 = "高" & Me.バイタル_血圧_高 & "／低" & Me.バイタル_血圧_低 & " mmHg"
            .BackColor = Color.White
        End With

        '体温
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = _col1width : .Text1 = "体温" : .TextAlignH = en.印刷セル_テキスト印刷位置.左 : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = _col2width_25lineps
            .Text1 = Mid(Me.バイタル_体温 & fc.s文字関係.RepeatString(12, " "), 1, 12) & "℃"
            .BackColor = Color.White
        End With

        'ｓPO2
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = _col1width : .Text1 = "SPO2" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            ' Padded and cut to 14 characters before the percent sign.
            .width = _col2width_25lineps : .Text1 = Mid(Me.バイタル_酸素 & fc.s文字関係.RepeatString(14, " "), 1, 14) & "％"
            .BackColor = Color.White
        End With


        '体重
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel : .width = _col1width : .Text1 = "体重" : .BackColor = mBrivariaModule.mPrintBackColor_Gray : End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            ' Whole and decimal parts are joined with "." and padded to 12: "60" and "5" give
            ' "60.5". The dot prints even when both parts are empty.
            .width = _col2width_25lineps : .Text1 = Mid(Me.バイタル_体重 & "." & Me.バイタル_体重_小数点以下 & fc.s文字関係.RepeatString(12, " "), 1, 12) & "kg"
            .BackColor = Color.White
        End With
        ' The bottom of the last vital row; the memo cell spans from the header bottom down to
        ' here.
        Dim _gazouNagasa As Integer = cel.top + cel.height
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .top = _GazouGawaLeft
            .width = printWidth - .left
            ' The memo frame sits right of the vital rows, so its left is wherever the last copied
            ' cell ended.
            .height = _gazouNagasa - .top
            .BackColor = Color.White
        End With
        'バイタルサインメモ
        cel推定区分 = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.今居る所)
        cel推定区分.height = GyoHeight

        cel推定区分.NoFrame = True
        Dim str見出し_バイタル_メモ() As String = m印刷処理.MakeSentence(Me.バイタル_メモ, 28, vbCrLf)


        If str見出し_バイタル_メモ.Length > 1 Then
            With cel推定区分
                .top = .top + 10
                .Text1 = str見出し_バイタル_メモ(1)
            End With
        End If

        For i As Integer = 2 To UBound(str見出し_バイタル_メモ)
            '3行まで
            If i <= 3 AndAlso "" <> str見出し_バイタル_メモ(i) Then
                cel推定区分 = cel推定区分.CellCopy(cel推定区分, printDataList, en.印刷セル_コピー方向.下)
                cel推定区分.Text1 = str見出し_バイタル_メモ(i)
            End If
        Next

        RefTop = cel.top + cel.height

        ' Reserves 7 rows for the living-environment block; without a break it starts under the
        ' vital rows, not under the memo lines.
        Sect = f_ChangePage_複数行対応でない項目(7, Int1ページ目書き込み行, printDataList, BodyPageList, RefTop, Page数)
        If Sect = False Then
            RefTop = _gazouNagasa
        End If
        '居住環境
        Dim i居住環境見出幅 As Integer = 150
        Dim i住宅改造幅 As Integer = 210
        Dim i居住環境Notes幅 As Integer = 510
        Dim iNoFrame上 As Integer = 0

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .NoFrame = False : .left = 0 : .height = GyoHeight + 10 : .top = RefTop
            ' The top of the living-environment header, kept so the past-history column at the
            ' right starts at the same height.
            iNoFrame上 = .top
            .width = i居住環境見出幅 + i住宅改造幅 + i居住環境Notes幅 : .Text1 = "居住環境" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        '1行目福祉用具
        Dim _福祉用具top As Integer = cel.top + cel.height
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0
            .width = i居住環境見出幅
            .Text1 = "福祉用具" : .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = i住宅改造幅
            ' Exact strings "2.あり" and "1.なし" check 要 and 不要 respectively.
            .Text1 = IIf(Me.居住環境_福祉用具の利用 = "2.あり", "■要□不要", IIf(Me.居住環境_福祉用具の利用 = "1.なし", "□要■不要", "□要□不要"))
            .BackColor = Color.White
        End With

        '居住環境福祉用具テキスト
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = i居住環境Notes幅
            .Text1 = Me.居住環境_福祉用具_テキスト
        End With

        '2行目住宅改修
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0
            .width = i居住環境見出幅 : .Text1 = "住宅改修" : .BackColor = mBrivariaModule.mPrintBackColor_Gray

        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = i住宅改造幅
            .Text1 = IIf(Me.居住環境_住宅改修の要否 = "必要", "■要□不要", IIf(Me.居住環境_住宅改修の要否 = "不要", "□要■不要", "□要□不要"))
            .BackColor = Color.White
        End With


        '居住環境住宅改修テキスト
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = i居住環境Notes幅
            .Text1 = Me.居住環境_住宅改修_テキスト
        End With
        '3行目居室／寝室
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0
            .width = i居住環境見出幅 : .Text1 = "居室/寝室" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = i住宅改造幅 + i居住環境Notes幅
            .Text1 = Me.居住環境_居室寝室 : .BackColor = Color.White
        End With

        '4行目浴室 
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0
            .width = i居住環境見出幅 : .Text1 = "浴室" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = i住宅改造幅 + i居住環境Notes幅
            .Text1 = Me.居住環境_浴室 : .BackColor = Color.White
        End With

        '5行目トイレ 
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0
            .width = i居住環境見出幅 : .Text1 = "トイレ" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = i住宅改造幅 + i居住環境Notes幅
            .Text1 = Me.居住環境_トイレ : .BackColor = Color.White
        End With

        '6行目その他
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0
            .width = i居住環境見出幅 : .Text1 = "その他" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = i住宅改造幅 + i居住環境Notes幅
            .Text1 = Me.居住環境_その他 : .BackColor = Color.White
        End With
        RefTop = cel.top + cel.height
        RefTop = cel.top + cel.height
        '第5段

        Dim i病名見出幅 As Integer = 150
        Dim iNotes幅 As Integer = 140
        Dim _Notes幅 As Integer = 0
        ' The past-history column starts right of the living-environment header at that header's
        ' top and runs to the page edge.
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .NoFrame = False
            .top = iNoFrame上 : .width = printWidth - .left
            .height = GyoHeight + 10
            .Text1 = "既往症　等"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        Dim topOfset As Integer = cel.top + cel.height
        Dim leftOfset As Integer = cel.left
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .width = i病名見出幅 : .Text1 = "既往症"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = iNotes幅
            .Text1 = IIf(Me.既往症 = "2.あり", "■有□無", IIf(Me.既往症 = "1.なし", "□有■無", "□有□無"))

            .BackColor = Color.White
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            ' The notes width of the first history row is kept, so every later row has the same
            ' three columns.
            .width = printWidth - .left : _Notes幅 = .width
            .Text1 = Me.既往症_テキスト
            .BackColor = Color.White
        End With

        '既往症入院歴
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = leftOfset : .width = i病名見出幅 : .Text1 = "入院歴"
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = iNotes幅
            .Text1 = IIf(Me.入院歴 = "2.あり", "■有□無", IIf(Me.入院歴 = "1.なし", "□有■無", "□有□無"))
            .BackColor = Color.White
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = _Notes幅
            .Text1 = Me.入院歴_テキスト
            .BackColor = Color.White
        End With

        '輸血歴
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = leftOfset : .width = i病名見出幅 : .Text1 = "輸血歴"
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = iNotes幅
            .Text1 = IIf(Me.輸血歴 = "2.あり", "■有□無", IIf(Me.輸血歴 = "1.なし", "□有■無", "□有□無"))
            .BackColor = Color.White
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = _Notes幅
            .Text1 = Me.輸血歴_テキスト
            .BackColor = Color.White
        End With

        '感染症
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = leftOfset : .width = i病名見出幅 : .Text1 = "感染症"
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = iNotes幅
            .Text1 = IIf(Me.感染症 = "2.あり", "■有□無", IIf(Me.感染症 = "1.なし", "□有■無", "□有□無"))
            .BackColor = Color.White
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = _Notes幅
            .Text1 = Me.感染症_テキスト
            .BackColor = Color.White
        End With

        'アレルギー
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            ' The font is one point smaller for the long "アレルギー" label, and the next cell adds the
            ' point back because copies carry the font size.
            .left = leftOfset : .width = i病名見出幅 : .Fontsize -= 1 : .Text1 = "アレルギー"
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .Fontsize += 1 : .width = iNotes幅
            .Text1 = IIf(Me.アレルギー = "2.あり", "■有□無", IIf(Me.アレルギー = "1.なし", "□有■無", "□有□無"))
            .BackColor = Color.White
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = _Notes幅
            .Text1 = Me.アレルギー_テキスト
            .BackColor = Color.White
        End With

        'その他と備考
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = leftOfset : .width = i病名見出幅 : .Text1 = "その他"
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            ' The other-history text spans the check and notes columns together.
            .width = iNotes幅 + _Notes幅
            .Text1 = Me.既往症_その他_テキスト
            .BackColor = Color.White
        End With
        ' Both side-by-side blocks have a header and six rows of the same height, so this bottom
        ' is also the bottom of the living-environment block.
        RefTop = cel.top + cel.height

        '内服薬
        Dim _Int1ページ目の書き込み可能数 As Integer = 0
        Dim _Int1ページ目の書き込み可能行 As Integer = 0

        _Int1ページ目の書き込み可能数 = Int書き込み可能行数(Page数)
        If 0 >= _Int1ページ目の書き込み可能数 Then
            _Int1ページ目の書き込み可能数 = Int2ページ目以降行数
        End If
        ' Medication and special notes get 1 or 2 body lines, using the same clamp as the
        ' face-sheet notes.
        _Int1ページ目の書き込み可能行 = Math.Min(2, Math.Max(1, _Int1ページ目の書き込み可能数))

        gyoList = New List(Of List(Of m印刷処理.c複数行))
        strList = New List(Of m印刷処理.c複数行)
        StrMoji = New m印刷処理.c複数行

        StrMoji.見出し = m印刷処理.MakeSentence("内服薬", 6, vbCrLf)
        '本文
        StrMoji.本文 = 行指定MakeSentence(Me.内服薬, 36, _Int1ページ目の書き込み可能行)

        ReDim Preserve StrMoji.見出し(StrMoji.行数)
        ReDim Preserve StrMoji.本文(StrMoji.行数)

        strList.Add(StrMoji)
        gyoList.Add(strList)
        s_Print記録書Ⅰ_タイプ横(gyoList, printWidth, printDataList, BodyPageList, RefTop, Page数, 0, 350, 0, 0, True)

        '1ページ目の書き込み済みが可能行数を超える場合
        _Int1ページ目の書き込み可能数 = Int書き込み可能行数(Page数)
        If 0 >= _Int1ページ目の書き込み可能数 Then
            _Int1ページ目の書き込み可能数 = Int2ページ目以降行数
        End If
        _Int1ページ目の書き込み可能行 = Math.Min(2, Math.Max(1, _Int1ページ目の書き込み可能数))
        gyoList = New List(Of List(Of m印刷処理.c複数行))
        strList = New List(Of m印刷処理.c複数行)
        StrMoji = New m印刷処理.c複数行
        StrMoji.見出し = m印刷処理.MakeSentence("身体・精神・社会的状況による特記事項", 18, vbCrLf)
        '本文
        StrMoji.本文 = 行指定MakeSentence(Me.xy, 36, _Int1ページ目の書き込み可能行)
        ReDim Preserve StrMoji.見出し(StrMoji.行数)
        ReDim Preserve StrMoji.本文(StrMoji.行数)
        strList.Add(StrMoji)
        gyoList.Add(strList)
        s_Print記録書Ⅰ_タイプ横(gyoList, printWidth, printDataList, BodyPageList, RefTop, Page数, 0, 350, 0, 0, True)

        'ヘッダーからのオフセットを得る
        gyoTop = RefTop
        ' Top for the body-figure image, kept before the physical-assessment block can move RefTop
        ' onto a new page.
        Dim _PB彼 As Integer = RefTop

        gyoList = New List(Of List(Of m印刷処理.c複数行))
        strList = New List(Of m印刷処理.c複数行)
        StrMoji = New m印刷処理.c複数行

        StrMoji.見出し = m印刷処理.MakeSentence("フィジカルアセスメント", 20, vbCrLf)
        '本文
        '行指定で本文作成
        StrMoji.本文 = 行指定MakeSentence(Me.フィジカルアセスメント, Me.Intフィジカルアセスメント横文字数, 10)

        ' Only the first heading line is kept, while the body keeps up to 10 lines of
        ' Intフィジカルアセスメント横文字数 characters.
        ReDim Preserve StrMoji.見出し(1)
        ReDim Preserve StrMoji.本文(StrMoji.行数)

        strList.Add(StrMoji)
        gyoList.Add(strList)

        '1ページ目の書き込み済みが可能行数を超える場合
        If Int書き込み可能行数(Page数) < StrMoji.行数 Then

            ' If the body lines exceed the rows left on this page, the page is closed by hand
            ' before the vertical block is drawn, and the image top moves to the new page with it.
            RefTop = 200
            Me.Int1ページ目書き込み行 = 0

            Page数 += 1
            m印刷処理.PrintDataListOfList.Add(printDataList)
            BodyPageList.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
            _PB彼 = RefTop
            gyoTop = RefTop
        End If
        ' The vertical layout puts a full-width heading frame above a full-width body frame, whose
        ' height follows the body line count.
        Call s_Print記録書Ⅰ_タイプ縦(gyoList, printWidth, printDataList, BodyPageList, RefTop, Page数, 0, printWidth, True)
        ' If RefTop ended above the saved top, the block moved to a new page, and the image goes
        ' to that page's top of 200.
        If _PB彼 > RefTop Then
            _PB彼 = 200
        End If

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.今居る所)
        With cel
            ' The body figure is drawn 50 below the block top, at left 1150 and 350 high, over the
            ' right part of the assessment body.
            .top = _PB彼 + 50
            .height = 350
            .left = 1150
            .width = printWidth - .left - 200
            .AttrHardCopy = True
            .img_data = My.Resources.人体図
            .BackColor = Color.Empty
        End With
        Dim wakuCell As c印刷_Cell
        wakuCell = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.今居る所)
        With wakuCell
            ' The front and back caption sits 320 below the image top, 12 further left, without a
            ' frame.
            .top += 320
            .height = 30 : .NoFrame = True : .Text1 = "(前)           (後)"
            .left -= 12
        End With

        ' Reserves 8 rows for the ADL header and its seven rows.
        Sect = f_ChangePage_複数行対応でない項目(8, Int1ページ目書き込み行, printDataList, BodyPageList, RefTop, Page数)

        'ＡＤＬ
        '見出し列１
        Dim iColumn_1 As Integer = 200
        '見出し列2
        Dim iColumn_2 As Integer = 600

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.今居る所)
        With cel
            .left = 0 : .top = RefTop
            .height = GyoHeight + 10
            .width = iColumn_1 + iColumn_2
            .Text1 = "ＡＤＬ／ＩＡＤＬ" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With

        '  "状況／問題点"
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left
            .Text1 = "状況　／　問題点　等"
        End With


        '移動
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = iColumn_1 : .Text1 = "移動" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = iColumn_2 : .BackColor = Color.White
            ' Checks "自立", then "一部", then "全面" by substring, so the first one found wins; no
            ' match leaves all three unchecked.
            .Text1 = IIf(InStr(Me.移動, "自立") > 0, "　■自立　□一部介助　□全面介助", IIf(InStr(Me.移動, "一部") > 0, "　□自立　■一部介助　□全面介助", IIf(InStr(Me.移動, "全面") > 0, "　□自立　□一部介助　■全面介助", "　□自立　□一部介助　□全面介助")))
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left : .Text1 += " " & 移動_問題点
        End With

        '食事
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = iColumn_1 : .Text1 = "食事" : .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = iColumn_2 : .BackColor = Color.White
            .Text1 = IIf(InStr(Me.食事, "自立") > 0, "　■自立　□一部介助　□全面介助", IIf(InStr(Me.食事, "一部") > 0, "　□自立　■一部介助　□全面介助", IIf(InStr(Me.食事, "全面") > 0, "　□自立　□一部介助　■全面介助", "　□自立　□一部介助　□全面介助")))
        End With

        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left
            ' "経口" is tested before "経管"; the diet and swallowing notes are appended only when
            ' non-empty.
            .Text1 = IIf(InStr(Me.食事_経口経管, "経口") > 0, " (経口)", IIf(InStr(Me.食事_経口経管, "経管") > 0, " (経管)", ""))
            If "" <> Me.食事_治療食 Then .Text1 &= " 治療食(" & Me.食事_治療食 & ")"
            If "" <> Me.食事_嚥下 Then .Text1 &= " 嚥下(" & Me.食事_嚥下 & ")"

        End With
        '排泄
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = iColumn_1 : .Text1 = "排泄"
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = iColumn_2 : .BackColor = Color.White
            .Text1 = IIf(InStr(Me.排泄, "自立") > 0, "　■自立　□一部介助　□全面介助", _
                         IIf(InStr(Me.排泄, "一部") > 0, "　□自立　■一部介助　□全面介助", _
                         IIf(InStr(Me.排泄, "全面") > 0, "　□自立　□一部介助　■全面介助", "　□自立　□一部介助　□全面介助")))
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left
            ' "あり" checks 有 and "なし" checks 無 for the portable toilet, and the problem text
            ' follows after a full-width space.
            .Text1 = " ポータブル便器の使用(" & IIf(InStr(Me.排泄_ポータブル便器の使用, "あり") > 0, "■有□無", IIf(InStr(Me.排泄_ポータブル便器の使用, "なし") > 0, "□有■無", "□有□無")) & ")"
            .Text1 += "　" & 排泄_問題点
        End With

        '入浴
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = iColumn_1 : .Text1 = "入浴"
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = iColumn_2 : .BackColor = Color.White
            .Text1 = IIf(InStr(Me.入浴, "自立") > 0, "　■自立　□一部介助　□全面介助", IIf(InStr(Me.入浴, "一部") > 0, "　□自立　■一部介助　□全面介助", IIf(InStr(Me.入浴, "全面") > 0, "　□自立　□一部介助　■全面介助", "　□自立　□一部介助　□全面介助")))
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left : .Text1 += " " & 入浴_問題点

        End With

        '着替え
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = iColumn_1 : .Text1 = "着替"
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = iColumn_2 : .BackColor = Color.White
            .Text1 = IIf(InStr(Me.着替, "自立") > 0, "　■自立　□一部介助　□全面介助", IIf(InStr(Me.着替, "一部") > 0, "　□自立　■一部介助　□全面介助", IIf(InStr(Me.着替, "全面") > 0, "　□自立　□一部介助　■全面介助", "　□自立　□一部介助　□全面介助")))
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left : .Text1 += " " & 着替_問題点

        End With
        '整容 
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = iColumn_1 : .Text1 = "整容"
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = iColumn_2 : .BackColor = Color.White
            .Text1 = IIf(InStr(Me.整容, "自立") > 0, "　■自立　□一部介助　□全面介助", IIf(InStr(Me.整容, "一部") > 0, "　□自立　■一部介助　□全面介助", IIf(InStr(Me.整容, "全面") > 0, "　□自立　□一部介助　■全面介助", "　□自立　□一部介助　□全面介助")))
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = printWidth - .left : .Text1 += " " & 整容_問題点
        End With

        '意思疎通
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = iColumn_1 : .Text1 = "意思疎通"
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            .width = iColumn_2 : .BackColor = Color.White
            ' Checks "可能", then "困難", then "不能" by substring.
            .Text1 = IIf(InStr(Me.意思疎通, "可能") > 0, "　■可能　□困難　□不能", IIf(InStr(Me.意思疎通, "困難") > 0, "　□可能　■困難　□不能", IIf(InStr(Me.意思疎通, "不能") > 0, "　□可能　□困難　■不能", "　□可能　□困難　□不能")))
        End With
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
        With cel
            ' The three communication sub-items each use the same あり/なし substring test, joined on
            ' one line.
            .width = printWidth - .left : .Text1 = " 言語障害(" & IIf(InStr(Me.意思疎通_言語障害, "あり") > 0, "■有□無", IIf(InStr(Me.意思疎通_言語障害, "なし") > 0, "□有■無", "□有□無")) & ")"
            .Text1 &= "  失語(" & IIf(InStr(Me.意思疎通_失語, "あり") > 0, "■有□無", IIf(InStr(Me.意思疎通_失語, "なし") > 0, "□有■無", "□有□無")) & ")"
            .Text1 &= "  難聴(" & IIf(InStr(Me.意思疎通_難聴, "あり") > 0, "■有□無", IIf(InStr(Me.意思疎通_難聴, "なし") > 0, "□有■無", "□有□無")) & ")"
        End With

        RefTop = cel.top + cel.height

        ' Reserves 4 rows for the services block.
        Sect = f_ChangePage_複数行対応でない項目(4, Int1ページ目書き込み行, printDataList, BodyPageList, RefTop, Page数)

        ' Draws the services box at RefTop and moves RefTop to its bottom.
        s_Print現在使用しているサービス(kd, printWidth, printDataList, RefTop, 印刷種別)
        '看護方針
        _Int1ページ目の書き込み可能数 = Int書き込み可能行数(Page数)
        If 0 >= _Int1ページ目の書き込み可能数 Then
            _Int1ページ目の書き込み可能数 = Int2ページ目以降行数
        End If
        _Int1ページ目の書き込み可能行 = Math.Min(2, Math.Max(1, _Int1ページ目の書き込み可能数))

        gyoList = New List(Of List(Of m印刷処理.c複数行))
        strList = New List(Of m印刷処理.c複数行)
        StrMoji = New m印刷処理.c複数行

        StrMoji.見出し = m印刷処理.MakeSentence("看護方針", 6, vbCrLf)
        '本文
        StrMoji.本文 = 行指定MakeSentence(Me.看護指針, 36, _Int1ページ目の書き込み可能行)

        ReDim Preserve StrMoji.見出し(StrMoji.行数)
        ReDim Preserve StrMoji.本文(StrMoji.行数)

        strList.Add(StrMoji)
        gyoList.Add(strList)

        s_Print記録書Ⅰ_タイプ横(gyoList, printWidth, printDataList, BodyPageList, RefTop, Page数, 0, 350, 0, 0, True)

        Dim PageNo As Integer = 1
        For Each pdList As List(Of c印刷_Cell) In BodyPageList
            ' The first-visit pages get headers without the doctor block, since the face-sheet
            ' flag is False.
            s_PrintHeader(kd, printWidth, pdList, PageNo, 印刷種別, i指示書番号, iIsヘッダー印刷なし, False, Nothing)
            PageNo += 1
        Next
        s_PrintHeader(kd, printWidth, printDataList, Page数, 印刷種別, i指示書番号, iIsヘッダー印刷なし, False, Nothing)
    End Sub
    ''' <summary>
    ''' Backing field for both dictionary properties. Each get builds a new dictionary into this
    ''' field, so it holds whichever one was built last.
    ''' </summary>
    Private mDic利用サービス As Generic.Dictionary(Of String, Boolean)
    Public ReadOnly Property _My利用サービス() As Generic.Dictionary(Of String, Boolean)
        Get
            ' Rebuilt on every get. The services printer reads it twice, once for the count and
            ' once for the loop, so both passes see the fields as they are at that moment.
            mDic利用サービス = New Generic.Dictionary(Of String, Boolean)
            For Each myFi As Reflection.FieldInfo In Me.MyPublicFieldList
                ' The type filter keeps the Boolean flags and excludes the String field
                ' 利用サービス_その他.
                If InStr(myFi.Name, "利用サービス") > 0 AndAlso myFi.FieldType.Name = "Boolean" Then
                    If InStr(myFi.Name, "その他") > 0 Then
                        ' The その他 flag adds an entry only when it is True, keyed by its free text.
                        ' Dictionary.Add throws if that text equals one of the derived labels or
                        ' is Nothing.
                        If CBool(myFi.GetValue(Me)) = True Then
                            mDic利用サービス.Add(Me.利用サービス_その他, CBool(myFi.GetValue(Me)))
                        End If
                    Else
                        ' Strips the 7-character prefix "利用サービス_": 利用サービス_訪問介護 becomes 訪問介護. The
                        ' order follows GetFields, which .NET does not guarantee.
                        mDic利用サービス.Add(Mid(myFi.Name, 8, Len(myFi.Name) - 7), CBool(myFi.GetValue(Me)))
                    End If
                End If
            Next
            Return mDic利用サービス
        End Get
    End Property

    Public ReadOnly Property _My紹介先() As Generic.Dictionary(Of String, Boolean)
        Get
            ' Same backing field and rebuild on every get. Reading this property replaces the
            ' dictionary held from _My利用サービス.
            mDic利用サービス = New Generic.Dictionary(Of String, Boolean)
            For Each myFi As Reflection.FieldInfo In Me.MyPublicFieldList
                If InStr(myFi.Name, "紹介先") > 0 AndAlso myFi.FieldType.Name = "Boolean" Then
                    If InStr(myFi.Name, "その他") > 0 Then

                    Else
                        ' Strips the 4-character prefix "紹介先_": 紹介先_医療機関_大学系 becomes 医療機関_大学系,
                        ' then 医療機関(大学系 after the replacement, then 医療機関(大学系) after the closing
                        ' parenthesis is added. 紹介先_ケアマネジャー stays ケアマネジャー.
                        Dim strKey As String = Mid(myFi.Name, 5, Len(myFi.Name) - 4)
                        strKey = strKey.Replace("_", "(")
                        If InStr(strKey, "(") > 0 Then
                            strKey += ")"
                        End If

                        mDic利用サービス.Add(strKey, CBool(myFi.GetValue(Me)))

                    End If
                End If
            Next
            ' The free-text entry is added after the loop, so it comes last. Dictionary.Add throws
            ' if the text is Nothing or duplicates a derived label.
            If Me.紹介先_その他 = True Then
                mDic利用サービス.Add(Me.紹介先_その他_テキスト, True)
            End If
            Return mDic利用サービス
        End Get
    End Property
    Private Sub s_Print現在使用しているサービス(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護,
                                                ByVal printWidth As Integer,
                                                ByRef printDataList As List(Of c印刷_Cell),
                                                ByRef ioRefTop As Integer,
                                                ByVal 印刷種別 As Integer)

        Dim cel As New c印刷_Cell
        With cel
            ' The header cell is created here, unlike the other blocks, so the caller's cel is not
            ' touched.
            .top = ioRefTop : .left = 0 : .width = printWidth - .left : .height = 40
            .NoFrame = False : .Text1 = "現在利用しているサービス" : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        printDataList.Add(cel)
        Dim Tatekeep As Integer = cel.top
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            .left = 0 : .width = printWidth - .left
            .height = 160
            ' The 12 fixed flags give 12 entries, which take 3 rows of 4 in a 120-high box. A
            ' checked その他 makes 13 entries, which need a fourth row, so the box grows to 160.
            If Me._My利用サービス.Count < 13 Then
                .height = 120
            End If

            .NoFrame = False : .BackColor = Color.White
        End With


        ' The caller continues below the box, whatever number of labels is drawn into it.
        ioRefTop = cel.top + cel.height
        ' Starting at 4 makes the first label open a new row below the anchor cell.
        Dim Gclm As Integer = 4
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.今居る所)
        With cel
            .top = Tatekeep
            ' The anchor is a frameless, empty, quarter-width cell at the header's top; each label
            ' is copied down from it or to the right of the previous label.
            .left = 0 : .width = fc.ToInt((printWidth / 4).ToString, False) : .height = 40
            .Text1 = "" : .NoFrame = True
        End With
        For Each myDic As Generic.KeyValuePair(Of String, Boolean) In Me._My利用サービス
            If Gclm = 4 Then
                cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
                cel.left = 0
                Gclm = 0

            Else
                cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
            End If
            With cel
                If myDic.Value = True Then
                    .Text1 = "■"
                Else
                    .Text1 = "□"
                End If
                .Text1 &= myDic.Key
            End With
            Gclm += 1
        Next


    End Sub
    Private Sub s_Print紹介先(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護,
                             ByVal printWidth As Integer,
                             ByRef printDataList As List(Of c印刷_Cell),
                             ByRef ioRefTop As Integer,
                             ByVal iLeft As Integer,
                             ByVal 印刷種別 As Integer,
                             ByVal iWidth As Integer,
                             ByVal iHeight As Integer)

        Dim GyoHeight As Integer = 35

        Dim cel As New c印刷_Cell
        printDataList.Add(cel)
        With cel
            .top = ioRefTop
            .left = iLeft : .width = iWidth : .height = GyoHeight + 10
            .BackColor = mBrivariaModule.mPrintBackColor_Gray : .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "紹介先"
        End With
        ' Three equal label columns. With the face sheet's 700-wide family column, each is
        ' (printWidth - 700) / 3.
        Dim Width_3clm As Integer = cel.width / 3
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
        With cel
            ' Body height is the total minus the header: 275 - 45 = 230 for the face sheet.
            .height = iHeight - (GyoHeight + 10)
            .BackColor = Color.White : .TextAlignH = en.印刷セル_テキスト印刷位置.左
        End With
        Dim TateKeep As Integer = ioRefTop
        ' The caller's RefTop moves to the bottom of the referral box.
        ioRefTop = cel.top + cel.height


        ' Starting at 3 makes the first label open a row. The 8 fixed flags fill 3 rows of 3, and
        ' a checked その他 fills the ninth slot.
        Dim Gclm As Integer = 3
        cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.今居る所)
        With cel
            ' The anchor sits 10 below the header top, so the first label, copied down from it,
            ' lands inside the body box.
            .top = TateKeep + 10
            .left = iLeft : .width = Width_3clm : .height = GyoHeight + 5
            .Text1 = "" : .NoFrame = True
        End With
        For Each myDic As Generic.KeyValuePair(Of String, Boolean) In Me._My紹介先
            If Gclm = 3 Then
                cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.下)
                cel.left = iLeft
                Gclm = 0

            Else
                cel = cel.CellCopy(cel, printDataList, en.印刷セル_コピー方向.右)
            End If


            With cel
                If myDic.Value = True Then
                    .Text1 = "■"
                Else
                    .Text1 = "□"
                End If
                '本文
                .Text1 &= myDic.Key
            End With

            Gclm += 1
        Next

    End Sub

    'iWidthM:見出し部の幅 iWidthH:本文部の幅
    Private Sub s_Print記録書Ⅰ_タイプ横(ByVal iGyoList As List(Of List(Of m印刷処理.c複数行)),
                                       ByVal printWidth As Integer,
                                       ByRef printDataList As List(Of c印刷_Cell),
                                       ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                                       ByRef RefTop As Integer,
                                       ByRef Page数 As Integer,
                                       Optional ByVal Left As Integer = 0,
                                       Optional ByVal iWidthM As Integer = 200,
                                       Optional ByVal iWidthH As Integer = 0,
                                       Optional i指定Height As Integer = 0,
                                       Optional ByVal IsNeedKaipageCheck As Boolean = True)
        ' Lays out blocks as a heading column on the left with the body beside it. Body width 0
        ' means the rest of the line right of the heading column.
        If 0 = iWidthH Then
            iWidthH = printWidth - iWidthM - Left
        End If
        With Me
            ' Records whether the page was already full on entry; in that case the first chunk the
            ' splitter returns is passed over without being drawn.
            Dim bln2ページ目以降の判定要 As Boolean = (0 >= .Int書き込み可能行数(Page数))
            Dim direcList As List(Of List(Of List(Of m印刷処理.c複数行))) = New List(Of List(Of List(Of m印刷処理.c複数行)))
            If IsNeedKaipageCheck Then
                ' The splitter cuts the rows into chunks by the rows left on this page and the
                ' later-page row count. Without the check, everything is one chunk.
                direcList = m印刷処理.ChangePageList_訪問看護計画書専用(iGyoList, .Int書き込み可能行数(Page数), .Int2ページ目以降行数, True)
            Else
                direcList.Add(iGyoList)
            End If
            Dim Page As Integer = 0
            For Each ichiran_Block As List(Of List(Of m印刷処理.c複数行)) In direcList
                Page += 1
                If bln2ページ目以降の判定要 = True Then
                    bln2ページ目以降の判定要 = False
                Else
                    ' Each chunk after the first starts a new page: the open list is stored, a
                    ' fresh one begins at top 200, the row count resets, and Page数 goes up.
                    If Page <> 1 Then
                        RefTop = 200
                        .Int1ページ目書き込み行 = 0
                        Page数 += 1
                        Call m印刷処理.PrintDataListOfList.Add(printDataList)
                        ThisBlockPdList.Add(printDataList)
                        printDataList = New List(Of c印刷_Cell)
                    End If
                    Dim _Col As Integer = 0
                    For Each ichiran_Gyo As List(Of m印刷処理.c複数行) In ichiran_Block
                        _Col += 1
                        If IsNeedKaipageCheck Then
                            ' Each drawn block adds its 行数 to the page's row count, so later
                            ' reservations see the space it used.
                            .Int1ページ目書き込み行 += ichiran_Gyo(0).行数
                        End If
                        Call .s_ExecPrint記録書Ⅰ_タイプ横(Page, printDataList, RefTop, ichiran_Gyo, _Col, printWidth, Left, iWidthM, iWidthH, i指定Height)
                    Next
                End If
            Next
        End With
    End Sub

    Private Sub s_Print記録書Ⅰ_タイプ縦(ByVal iGyoList As List(Of List(Of m印刷処理.c複数行)),
                                       ByVal printWidth As Integer,
                                       ByRef printDataList As List(Of c印刷_Cell),
                                       ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                                       ByRef RefTop As Integer,
                                       ByRef Page数 As Integer,
                                       Optional ByVal iLeft As Integer = 0,
                                       Optional ByVal iWidth As Integer = 0,
                                       Optional ByVal IsCountgyo As Boolean = True)
        'IsCountgyo 見出しやヘッダー等による行数をカウントするか否か

        Dim LineCounter As Integer = 0
        ' The count is saved because the page-break check below adds LineCounter to it.
        Dim bkInt1ページ目書き込み行 As Integer = Int1ページ目書き込み行

        '見出しと本文の行数をカウントする
        For Each BlocK As List(Of m印刷処理.c複数行) In iGyoList
            For Each str見出し本文 As m印刷処理.c複数行 In BlocK
                If Not str見出し本文.見出し Is Nothing AndAlso 1 < str見出し本文.見出し.Length Then
                    ' Length minus one because index 0 of each line array is unused.
                    LineCounter += (str見出し本文.見出し.Length - 1)
                End If
                If Not str見出し本文.本文 Is Nothing AndAlso 1 < str見出し本文.本文.Length Then
                    LineCounter += (str見出し本文.本文.Length - 1)

                End If
            Next
        Next
        ' One reservation covers all the heading and body lines at once, so the whole block moves
        ' to a new page if it does not fit.
        If f_ChangePage_複数行対応でない項目(LineCounter, Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, Page数) = True Then
            RefTop = 200
            ' The new page starts empty. The loop below adds the body lines itself.
            Int1ページ目書き込み行 = 0
        Else
            ' No break: the count is put back to its value before the check, and the loop below
            ' adds the lines itself.
            Int1ページ目書き込み行 = bkInt1ページ目書き込み行
        End If

        If iWidth = 0 Then
            iWidth = printWidth - iLeft
        End If
        With Me
            Dim direcList As List(Of List(Of List(Of m印刷処理.c複数行))) = New List(Of List(Of List(Of m印刷処理.c複数行)))
            If IsCountgyo Then
                ' The vertical splitter uses the same page capacities as the horizontal one.
                direcList = m印刷処理.ChangePageList_Vertical_訪問看護計画書専用(iGyoList, .Int書き込み可能行数(Page数), .Int2ページ目以降行数, True)
            Else
                direcList.Add(iGyoList)
            End If
            Dim Page As Integer = 0
            For Each ichiran_Block As List(Of List(Of m印刷処理.c複数行)) In direcList
                Page += 1
                ' As in the horizontal layout, each chunk after the first opens a new page at top
                ' 200 with a fresh list.
                If Page <> 1 Then
                    RefTop = 200
                    .Int1ページ目書き込み行 = 0
                    Page数 += 1
                    Call m印刷処理.PrintDataListOfList.Add(printDataList)
                    ThisBlockPdList.Add(printDataList)
                    printDataList = New List(Of c印刷_Cell)()
                End If
                Dim _Col As Integer = 0
                For Each ichiran_Gyo As List(Of m印刷処理.c複数行) In ichiran_Block
                    _Col += 1
                    If IsCountgyo Then
                        ' 本文.Length is the body lines plus one: the heading line drawn above
                        ' them (the chunking reserves the same one line per page).
                        .Int1ページ目書き込み行 += ichiran_Gyo(0).本文.Length
                    End If
                    Call .s_ExecPrint記録書Ⅰ_タイプ縦(Page, printDataList, RefTop, ichiran_Gyo, _Col, printWidth, iLeft, iWidth)

                Next
            Next
        End With
    End Sub

    'Rows 1行単位の処理
    Private Sub s_ExecPrint記録書Ⅰ_タイプ横(ByVal PageNo As Integer,
                                           ByRef pdList As List(Of c印刷_Cell),
                                           ByRef RefTop As Integer,
                                           ByVal StrList As List(Of m印刷処理.c複数行),
                                           ByVal GyoKaisu As Integer,
                                           ByVal printWidth As Integer,
                                           ByVal iLeft As Integer,
                                           ByVal iWidth_見出し As Integer,
                                           ByVal iWidth_本文 As Integer,
                                           ByVal i指定height As Integer)

        ' Draws one horizontal block: a gray frame holding the heading lines and a white frame to
        ' its right holding the body lines. The text is drawn as frameless cells stacked from
        ' index 1, and RefTop moves to the frame bottom.
        Const GyoHeight As Integer = 35 '２段の場合６０、１．５段の場合45 ,1段は35
        Dim mojiRows As Integer = GyoHeight


        Dim tucells As c印刷_Cell
        '見出しは１列目に仮想列として作成する
        Dim Cell見出し As c印刷_Cell
        Dim iRow As Integer

        Dim strHonbun() As String
        Dim Offset As Integer = RefTop
        Dim naiyou挿入 As Boolean = False
        Dim check_WidthMidashi As Integer = iWidth_見出し

        Const line1Naiyou文挿入 As Integer = 1
        ' A heading whose first line contains one of these keywords gets a 630-wide heading frame,
        ' and the body frame then runs to the page edge instead of using iWidth_本文.
        If line1Naiyou文挿入 < StrList(0).見出し.Length Then
            Dim str見出し1行目 As String = StrList(0).見出し(line1Naiyou文挿入)
            If 0 < InStr(str見出し1行目, "依頼目的") OrElse 0 < InStr(str見出し1行目, "主訴") OrElse 0 < InStr(str見出し1行目, "内服薬") _
                OrElse 0 < InStr(str見出し1行目, "身体・") OrElse 0 < InStr(str見出し1行目, "看護方針") _
                OrElse 0 < InStr(str見出し1行目, "/療養状況/介護状況") Then
                naiyou挿入 = True
                check_WidthMidashi = 630
            End If
        End If
        strHonbun = StrList(0).見出し
        If strHonbun.Length <= line1Naiyou文挿入 Then
            ReDim Preserve strHonbun(line1Naiyou文挿入)
        End If
        ' A carriage return left inside the first heading line lowers the row step from 35 to 10.
        If InStr(strHonbun(line1Naiyou文挿入), vbCr) > 0 Then
            '必然的に複数行と見て行の高さを３５から１０に引き下げる
            mojiRows = 10
        End If
        Cell見出し = New c印刷_Cell : pdList.Add(Cell見出し)
        With Cell見出し
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False : .Text1 = ""
            .NoFrame = False : .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop : .left = iLeft
            If 0 = i指定height Then
                ' Frame height is (lines - 1) × row step + 10. A heading of length 3 (two lines)
                ' gives 2 × 35 + 10 = 80. Callers resize the heading to 行数 + 1, so this also
                ' covers the body lines.
                .height = (strHonbun.Length - 1) * mojiRows + 10
            Else
                .height = i指定height
            End If

            .width = check_WidthMidashi : .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        ' The next block starts right under this frame; the body frame copies its height rather
        ' than setting its own.
        RefTop = Cell見出し.top + Cell見出し.height

        Dim i見出し数 As Integer = strHonbun.Length
        tucells = Cell見出し.CellCopy(Cell見出し, pdList, en.印刷セル_コピー方向.今居る所)

        With tucells
            .Fontsize = 9 : .FontBold = False
            .NoFrame = True
            .Text1 = strHonbun(line1Naiyou文挿入)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' The first heading line is inset 10 down and 1 right; each later line is copied
            ' downward one row step below it.
            .top += 10 : .left += 1 : .height = mojiRows
            .BackColor = Color.Transparent
        End With

        For iRow = 2 To i見出し数 - 1
            tucells = tucells.CellCopy(tucells, pdList, en.印刷セル_コピー方向.下)
            tucells.Text1 = strHonbun(iRow)
        Next
        '本文名と複数行１行目
        strHonbun = StrList(0).本文
        ' An empty body is padded so index 1 exists and prints as an empty line.
        If strHonbun.Length <= 1 Then
            '行数カウントのため
            ReDim Preserve strHonbun(1)
        End If

        Cell見出し = Cell見出し.CellCopy(Cell見出し, pdList, en.印刷セル_コピー方向.右)
        With Cell見出し
            .NoFrame = False
            If naiyou挿入 = True Then
                .width = printWidth - .left
            Else
                .width = iWidth_本文
            End If
            .BackColor = Color.White
        End With
        tucells = Cell見出し.CellCopy(Cell見出し, pdList, en.印刷セル_コピー方向.今居る所)
        With tucells
            .Fontsize = 9 : .FontBold = False
            .NoFrame = True
            .Text1 = strHonbun(line1Naiyou文挿入)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' Body text starts 5 below the frame top; later lines are copied downward one row step
            ' each.
            .top += 5 : .height = mojiRows
            .BackColor = Color.White
        End With

        Dim i本文数 As Integer = strHonbun.Length

        For iRow = 2 To i本文数 - 1
            tucells = tucells.CellCopy(tucells, pdList, en.印刷セル_コピー方向.下)
            tucells.Text1 = strHonbun(iRow)
        Next

    End Sub

    'Rows 1行単位の処理
    Private Sub s_ExecPrint記録書Ⅰ_タイプ縦(ByVal PageNo As Integer,
                                           ByRef pdList As List(Of c印刷_Cell),
                                           ByRef RefTop As Integer,
                                           ByVal StrList As List(Of m印刷処理.c複数行),
                                           ByVal GyoKaisu As Integer,
                                           ByVal printWidth As Integer, ByVal iLeft As Integer, ByVal iwidth As Integer)

        Const GyoHeight As Integer = 35 '２段の場合６０、１．５段の場合45 ,1段は35
        Dim mojiRows As Integer = GyoHeight
        Dim left As Integer = iLeft
        Dim iRow As Integer


        Dim tucells As c印刷_Cell
        '見出しは１列目に仮想列として作成する
        Dim Cell見出し As c印刷_Cell

        Dim strHonbun() As String

        ' Draws one vertical block: a gray full-width heading frame, with a white body frame below
        ' it whose height comes from its own line count. A Nothing or too-short heading is padded
        ' to index 1.
        strHonbun = StrList(0).見出し
        If strHonbun Is Nothing OrElse strHonbun.Length <= 1 Then
            ReDim Preserve strHonbun(1)
        End If

        If InStr(strHonbun(1), vbCr) > 0 Then
            '必然的に複数行と見て行の高さを３５から１０に引き下げる
            mojiRows = 10
        End If

        Cell見出し = New c印刷_Cell : pdList.Add(Cell見出し)
        With Cell見出し
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False
            .Text1 = "" : .NoFrame = False : .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' For the physical assessment, a heading of length 2 gives 1 × 35 + 10 = 45.
            .top = RefTop : .left = left : .height = (strHonbun.Length - 1) * mojiRows + 10 : .width = iwidth
            .BackColor = mBrivariaModule.mPrintBackColor_Gray

        End With
        RefTop = Cell見出し.top + Cell見出し.height

        Dim iClmCount As Integer = strHonbun.Length
        tucells = Cell見出し.CellCopy(Cell見出し, pdList, en.印刷セル_コピー方向.今居る所)


        With tucells
            .Fontsize = 9 : .FontBold = False
            .NoFrame = True
            .Text1 = strHonbun(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top += 10 : .left += 1 : .height = mojiRows
        End With

        For iRow = 2 To iClmCount - 1
            tucells = tucells.CellCopy(tucells, pdList, en.印刷セル_コピー方向.下)
            tucells.Text1 = strHonbun(iRow)
        Next
        '本文名と複数行１行目
        strHonbun = StrList(0).本文

        If strHonbun.Length <= 1 Then
            ReDim Preserve strHonbun(1)
        End If

        Cell見出し = Cell見出し.CellCopy(Cell見出し, pdList, en.印刷セル_コピー方向.下)
        With Cell見出し
            ' For a 10-line physical-assessment body, length 11 gives 10 × 35 + 10 = 360.
            .height = (strHonbun.Length - 1) * mojiRows + 10
            .width = iwidth : .left = left
            .NoFrame = False : .BackColor = Color.White
        End With


        ' RefTop ends at the bottom of the body frame, the lower of the two.
        RefTop = Cell見出し.top + Cell見出し.height
        tucells = Cell見出し.CellCopy(Cell見出し, pdList, en.印刷セル_コピー方向.今居る所)


        With tucells
            .Fontsize = 9 : .FontBold = False
            .NoFrame = True
            .Text1 = strHonbun(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top += 5 : .height = mojiRows
        End With

        For iRow = 2 To strHonbun.Length - 1
            tucells = tucells.CellCopy(tucells, pdList, en.印刷セル_コピー方向.下)
            tucells.Text1 = strHonbun(iRow)
        Next

    End Sub

    ''' <summary>
    ''' Reserves rows before a fixed-height block and breaks the page when they do not fit. Callers
    ''' pass the Int1ページ目書き込み行 field ByRef, so the increment is visible to Int書き込み可能行数, which reads
    ''' that field.
    ''' </summary>
    Public Function f_ChangePage_複数行対応でない項目(ByVal iこれから印刷しようとしている行数 As Integer,
                                                     ByRef Int1ページ目書き込み行 As Integer,
                                                     ByRef printDataList As List(Of c印刷_Cell),
                                                     ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                                                     ByRef RefTop As Integer,
                                                     ByRef Page数 As Integer) As Boolean

        ' Example on page 1: 40 used + 13 requested = 53, and 55 - 53 = 2, so there is no break.
        ' With 50 used, 63 leaves -8, so the page breaks.
        Int1ページ目書き込み行 += iこれから印刷しようとしている行数

        '1ページ目の書き込み済みが可能行数を超える場合
        If Me.Int書き込み可能行数(Page数) < 0 Then
            ' On a break the block starts the new page: top 200, count equal to the requested
            ' rows, Page数 + 1, and the old list is stored in both page lists.
            RefTop = 200
            Int1ページ目書き込み行 = iこれから印刷しようとしている行数
            Page数 += 1
            Call m印刷処理.PrintDataListOfList.Add(printDataList)
            ThisBlockPdList.Add(printDataList)

            printDataList = New List(Of c印刷_Cell)
            Dim pcel As New c印刷_Cell
            ' The new page list starts with one frameless blank cell.
            pcel.NoFrame = True : printDataList.Add(pcel)
            ' True tells the caller that RefTop was already set to 200, so it must not overwrite
            ' it with a position from the previous page.
            Return True
        Else
            Return False
        End If
    End Function

    '******************************
    ' 公費
    '******************************
    Public Property _pCls公費リスト As List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費)
    ''' <summary>
    ''' Items whose stored rows SaveData_Ado deletes by 更新キー after the insert and update pass; an
    ''' item with no stored row is passed over.
    ''' </summary>
    Public Property _pClsDELETE公費リスト As List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費)

End Class
