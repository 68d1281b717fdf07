' Holds one visit-nursing record (記録書Ⅱ) row, keeps it in step with the database through the
' base-class overrides, and lays it out as a list of c印刷_Cell print cells. Saving fills in the
' record's user and instruction-sheet links, and new rows are numbered in SaveData_Lock直後;
' deleting also removes the linked vital row. Print記録書Ⅱ drives printing: it first calls
' s_InitShizisyo so the visit-count helpers have an instruction list, then places fixed blocks
' directly and multi-line text blocks through the タイプ1/タイプ2 helpers. All printing methods share
' Int1ページ目書き込み行 as the running row count of the current page, along with the ByRef RefTop, page
' number and cell list. The page-break helpers reset these and hand finished pages to
' PrintDataListOfList and the caller's block list, and page headers are added last, once every
' page exists.
Imports FirstCareV5.mBrivariaModule
Imports System.Text
Imports FirstCareV5.m印刷処理
Imports FCLib


Partial Public Class cデータ_提供サービス計画書_訪問看護記録書Ⅱ
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降
    ''' <summary>
    ''' Primary key; for new rows it is assigned in SaveData_Lock直後, and Pk_key exposes it.
    ''' </summary>
    Public PK_記録書Ⅱ基準 As Integer
    Public Property _pBase基本情報 As cデータ_提供サービス計画書_基本
    ''' <summary>
    ''' Key of the instruction sheet this record belongs to. GetCombodata and the visit-count
    ''' helpers match it against PK_指示書基準, and SaveData_Ado fills it from _pBase指示書情報 for new rows.
    ''' </summary>
    Public FK_指示書基準 As Integer
    Public Property _pBase指示書情報 As cデータ_提供サービス計画書_訪問看護指示書
    Public 指示書番号 As Integer
    Public 精神_施設名 As String
    Public FK_利用者 As String
    Public 利用者_氏名 As String
    ''' <summary>
    ''' Sequence number, set for new rows in SaveData_Lock直後 and printed three digits wide in the
    ''' combo label and the page header.
    ''' </summary>
    Public 記録書Ⅱ番号 As Integer
    Public 作成日 As Date
    Public 作成者 As String
    Public 訪問者 As String

    Public 対象年月 As Date


    Public 保険区分 As String
    ''' <summary>
    ''' When set, the insurance cell gets a suffix, the visit-date row gains a facility column, and
    ''' the GAF item can be printed.
    ''' </summary>
    Public Is精神 As Boolean

    ''' <summary>
    ''' Is緊急訪問 and Is長時間訪問 only switch the ■/□ mark of their printed line; the long-visit line also
    ''' prints the minutes from _TaizaiZikan.
    ''' </summary>
    Public Is緊急訪問 As Boolean
    Public Is長時間訪問 As Boolean
    Public 訪問日時 As Date
    ''' <summary>
    ''' Start and end times are kept as strings. f_GetKaisuByDay and f_GetKaisuByMonth order visits
    ''' by comparing 開始時刻 as text, so they rank correctly only when every row uses the same
    ''' zero-padded form, for example "09:30" before "10:00".
    ''' </summary>
    Public 訪問日時_開始時刻 As String
    Public 訪問日時_終了時刻 As String

    Public 次回訪問予定日 As Date
    Public 次回訪問予定日_開始時刻 As String
    Public 次回訪問予定日_終了時刻 As String

    Public 次回用意するもの As String

    '実施項目
    Public 実施項目_バイタルサイン As Boolean
    ''' <summary>
    ''' Every public Boolean field whose name contains 実施項目 is picked up by reflection in
    ''' _ZissiKangoNaiyoList and printed as a checkbox. Adding, renaming or retyping such a field
    ''' therefore changes the printed list without any change to the print code.
    ''' </summary>
    Public 実施項目_SPO2 As Boolean
    Public 実施項目_水分補給 As Boolean
    Public 実施項目_食事介助 As Boolean
    Public 実施項目_栄養指導 As Boolean
    Public 実施項目_入浴介助 As Boolean
    Public 実施項目_清拭 As Boolean
    ''' <summary>
    ''' Only its first two characters are printed, in brackets after the item, and only when 清拭 is
    ''' checked; being a String, it is not itself listed as an item.
    ''' </summary>
    Public 実施項目_清拭_分類 As String   '全身 部分 
    Public 実施項目_部分清拭_陰部 As Boolean
    Public 実施項目_部分清拭_腕 As Boolean
    Public 実施項目_部分清拭_足 As Boolean
    Public 実施項目_座薬注入 As Boolean
    Public 実施項目_ストーマ管理 As Boolean
    Public 実施項目_浣腸 As Boolean
    Public 実施項目_摘便 As Boolean
    Public 実施項目_導尿 As Boolean
    Public 実施項目_オムツ交換 As Boolean
    Public 実施項目_口腔ケア As Boolean
    Public 実施項目_睡眠指導 As Boolean
    Public 実施項目_褥瘡指導 As Boolean
    Public 実施項目_体位変換 As Boolean

    Public 実施項目_環境整備 As Boolean
    '外用薬
    Public 実施項目_湿布貼用 As Boolean
    Public 実施項目_点眼 As Boolean

    Public 実施項目_留置カテーテル管理 As Boolean
    Public 実施項目_軟膏塗布 As Boolean
    Public 実施項目_IVHポート As Boolean
    Public 実施項目_HOT管理 As Boolean
    Public 実施項目_気切部処置 As Boolean
    Public 実施項目_胃瘻部管理 As Boolean
    Public 実施項目_BSチェック As Boolean
    Public 実施項目_創傷処置 As Boolean
    Public 実施項目_吸引 As Boolean
    ''' <summary>
    ''' As with 清拭_分類, only its first two characters are printed, after a checked 吸引.
    ''' </summary>
    Public 実施項目_吸引_分類 As String   ' 口腔 鼻腔 気管 その他
    Public 実施項目_呼吸器管理 As Boolean
    Public 実施項目_服薬指導 As Boolean
    Public 実施項目_疼痛管理 As Boolean
    Public 実施項目_リハビリ As Boolean
    Public 実施項目_呼吸リハビリ As Boolean
    Public 実施項目_介護指導 As Boolean
    Public 実施項目_記録_相談 As Boolean
    Public 実施項目_ターミナルケア As Boolean
    Public 実施項目_その他１ As Boolean
    Public 実施項目_その他２ As Boolean
    Public 実施項目_その他３ As Boolean
    Public 実施項目_その他４ As Boolean
    ''' <summary>
    ''' Printed in place of the item name when the matching その他 flag is set; an unset その他 flag is
    ''' left off the printout altogether.
    ''' </summary>
    Public 実施項目_その他１_テキスト As String
    Public 実施項目_その他２_テキスト As String
    Public 実施項目_その他３_テキスト As String
    Public 実施項目_その他４_テキスト As String

    '最下段のやつ
    Public 観察事項_食事水分 As String
    Public 観察事項_排泄 As String
    Public 観察事項_皮膚の状態 As String
    Public 観察事項_精神状態 As String
    Public 観察事項_睡眠休養 As String
    Public 観察事項_褥瘡 As String
    ''' <summary>
    ''' Pain-scale position. 0 prints no circle; any other value moves the circle 80 units per step
    ''' along the printed 0 to 10 scale.
    ''' </summary>
    Public ペインスケール_値 As Integer

    Public 記録事項_緩和ケア As String
#Region "フェイススケール処理系"
    ''' <summary>
    ''' Expected to hold one of the literal strings that _faceJudge checks.
    ''' </summary>
    Public 記録事項_フェイス As String '選択された中身の文字列
    ''' <summary>
    ''' Turns the selected face string into an index from 0 to 5 for the face checkboxes. Any other
    ''' text, including empty or Nothing, gives Integer.MinValue, so no box is filled.
    ''' </summary>
    Private ReadOnly Property _faceJudge As Integer
        Get
            Dim fs As String = 記録事項_フェイス
            If fs = "フェイス0" Then
                Return 0
            ElseIf fs = "フェイス1" Then
                Return 1
            ElseIf fs = "フェイス2" Then
                Return 2
            ElseIf fs = "フェイス3" Then
                Return 3
            ElseIf fs = "フェイス4" Then
                Return 4
            ElseIf fs = "フェイス5" Then
                Return 5
            End If
            Return Integer.MinValue
        End Get
    End Property
#End Region
    Public 記録事項_問題点_食事状況 As String
    Public 記録事項_問題点_睡眠状況 As String
    Public 記録事項_問題点_服薬状況 As String
    Public 記録事項_問題点_その他 As String

    Public 記録事項_介護者の状況 As String
    Public 記録事項_人体図部分_処置内容 As String

    Public 主治医への連絡 As String
    Public ケアマネへの連絡 As String
    ''' <summary>
    ''' Key of the linked row in T_日常業務_バイタル. _MyVital loads from it for printing, and
    ''' DeleteData_Ado deletes that row.
    ''' </summary>
    Public FK_バイタル As String '旧バイタルキーとは合わないよ
    Public 訪問職種 As String
    Public 実施項目_GAF尺度判定 As Boolean
    ''' <summary>
    ''' A String, so reflection skips it; it is printed right-aligned in three characters after a
    ''' checked GAF item.
    ''' </summary>
    Public 実施項目_GAF尺度判定値 As String
    Public GAF_家族への訪問 As Boolean

    ''' <summary>
    ''' mShizisyoList is filled only by s_InitShizisyo and read by the visit-count helpers, so it
    ''' must be built before they run.
    ''' </summary>
    Private mKihonList() As cデータ_提供サービス計画書_基本
    Private mShizisyoList() As cデータ_提供サービス計画書_訪問看護指示書
    ''' <summary>
    ''' Rebuilt on every read of _ZissiKangoNaiyoList.
    ''' </summary>
    Private mDic実施看護内容 As Dictionary(Of String, Boolean)


#Region "印刷用"

    ''' <summary>画面印刷の1ページ目で書き込まれた行数</summary>
    Private Int1ページ目書き込み行 As Integer = 0
    ''' <summary>画面印刷の2ページ目以降に書き込むことのできる行数</summary>
    Private Int2ページ目以降行数 As Integer = 66
    ''' <summary>
    ''' Builds the combo-box entry for this record: the label joins plan number, instruction number
    ''' and record number, and the value is the base-class 更新キー. The instruction row is found by
    ''' matching FK_指示書基準; if none matches, or its 指示書番号 is 0, an empty entry is returned. Example:
    ''' plan 3, instruction 2, record 7 gives "No03-02-007 (date) ", where the date is blank
    ''' template text if 訪問日時 is unset.
    ''' </summary>
    Public Function GetCombodata(arrayデータ_基本情報() As cデータ_提供サービス計画書_基本情報_訪問看護, arrayデータ_指示書 As cデータ_提供サービス計画書_訪問看護指示書()) As FCLib.cComboData Implements Iデータ_提供サービス計画_訪問看護指示書以降.GetCombodata
        Dim 帳票種別呼称 As String = "No"
        Dim iKeikakusyoNo As Integer = 0
        Dim shijisyonum As Integer = 0 '指示書番号が入る

        ' The first matching instruction wins; later entries with the same key are ignored.
        For Each w As cデータ_提供サービス計画書_訪問看護指示書 In arrayデータ_指示書
            If Me.FK_指示書基準 = w.PK_指示書基準 Then
                shijisyonum = w.指示書番号
                iKeikakusyoNo = w.計画書番号
                Exit For
            End If
        Next
        帳票種別呼称 = "No"
        If shijisyonum = 0 Then
            Return New FCLib.cComboData("", "")
        End If
        Dim Date_tmp As String = CStr(IIf(FCLib.mAdo.isNullDate(Me.訪問日時), "   年　月　日", FCLib.fc.d日付関係.和暦年号のみ簡略YMD(Me.訪問日時)))
        Return New FCLib.cComboData(帳票種別呼称 & Format(FCLib.mAdo.Null2Int(iKeikakusyoNo), "0#") & "-" & Format(FCLib.mAdo.Null2Int(shijisyonum), "0#") & "-" & Format(FCLib.mAdo.Null2Int(Me.記録書Ⅱ番号), "00#") & " (" & Date_tmp & ") ", Me.更新キー)
    End Function
#End Region
#Region "インターフェイス実装"
    Public ReadOnly Property Pk_key As Integer
        Get
            Return Me.PK_記録書Ⅱ基準
        End Get
    End Property
#End Region


    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
    ''' <summary>
    ''' Shared across all instances and filled lazily on the first read of MyPublicFieldList.
    ''' </summary>
    Private Shared mPublicFieldList() As Reflection.FieldInfo = {}

    Public ReadOnly Property MyPublicFieldList As Reflection.FieldInfo()
        Get
            ' An empty array has UBound -1, which marks the cache as not yet built; after the
            ' first call the reflected field list is reused.
            If UBound(mPublicFieldList) < 0 Then

                mPublicFieldList = New cデータ_提供サービス計画書_訪問看護記録書Ⅱ().GetType.GetFields
            End If
            Return mPublicFieldList
        End Get

    End Property
    ''' <summary>
    ''' The parameterless form binds the record to the T_サービス計画_提供_訪問看護記録書Ⅱ table.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_提供_訪問看護記録書Ⅱ")
    End Sub
    ''' <summary>
    ''' Passes the items and table name to the base class, then hands each listed field name to the
    ''' base-class ModifyList.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

        Me.ModifyList("PK_記録書Ⅱ基準")
        Me.ModifyList("記録書Ⅱ番号")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者_氏名")
        Me.ModifyList("FK_指示書基準")
        Me.ModifyList("FK_バイタル")
        Me.ModifyList("次回訪問予定日_開始時刻")
        Me.ModifyList("次回訪問予定日_終了時刻")
        Me.ModifyList("訪問日時_開始時刻")
        Me.ModifyList("訪問日時_終了時刻")
        Me.ModifyList("ペインスケール_値")
        Me.ModifyList("実施項目_GAF尺度判定値")



    End Sub
    ''' <summary>
    ''' After a successful base load, the display name is refreshed from the cached user information
    ''' for FK_利用者 rather than taken from the row. A failed base load returns False and leaves the
    ''' name unchanged.
    ''' </summary>
    Public Overrides Function LoadData_Ado(adoObj As FCLib.cAdo) As Boolean
        If MyBase.LoadData_Ado(adoObj) = False Then
            Return False
        End If
        Me.利用者_氏名 = mCashManager.Get利用者情報(Me.FK_利用者).simei
        Return True
    End Function
    ''' <summary>
    ''' For a new record, the instruction key and number are copied from _pBase指示書情報 when it is set,
    ''' and that reference is cleared before the base save runs. The user key is always replaced
    ''' with the currently selected user and the name re-read from the cache, so the row is saved
    ''' under whichever user is selected. After a successful base save, the user's management
    ''' information is updated; a failed base save returns False without that update.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
            If Me._pBase指示書情報 IsNot Nothing Then
                Me.FK_指示書基準 = Me._pBase指示書情報.PK_指示書基準
                Me.指示書番号 = Me._pBase指示書情報.指示書番号
            End If
            Me._pBase指示書情報 = Nothing
        End If


        Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        Me.利用者_氏名 = mCashManager.Get利用者情報(Me.FK_利用者).simei

        If MyBase.SaveData_Ado(adoObj, isNew) = False Then
            Return False
        End If
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True
    End Function
    ''' <summary>
    ''' Runs only for new rows and assigns both numbers: the primary key from the whole table, and
    ''' 記録書Ⅱ番号 within the scope of selectWord, with a different Boolean argument for each call.
    ''' selectWord limits the sequence to the selected user and instruction sheet only if
    ''' _pBase指示書情報 is still set at this point; otherwise it stays empty. Existing rows keep their
    ''' numbers, and the method always returns True.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        Dim selectWord As String = ""


        selectWord = ""

        If isNew Then
            Me.PK_記録書Ⅱ基準 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護記録書Ⅱ", "PK_記録書Ⅱ基準", True, selectWord)

            If Me._pBase指示書情報 Is Nothing Then
            Else
                ' Single quotes in the user key are doubled so the value stays inside its SQL
                ' string literal.
                selectWord = String.Format("[FK_利用者] = '{0}' And [FK_指示書基準] ='{1}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), Me._pBase指示書情報.PK_指示書基準)
            End If
            Me.記録書Ⅱ番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護記録書Ⅱ", "記録書Ⅱ番号", False, selectWord)
        End If

        Return True
    End Function
    ''' <summary>
    ''' Deletes the record through the base class, then the vital row whose 訪問看護記録書Ⅱキー equals
    ''' FK_バイタル, and refreshes the user's management information last. A failed base delete returns
    ''' False before the vital row is touched.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then
            Return False
        End If
        Dim sl1 As New FCLib.SelectUpdate("T_日常業務_バイタル", String.Format("[訪問看護記録書Ⅱキー] = '{0}'", Replace(FK_バイタル, "'", "''")), Nothing)
        ' Exit For limits the deletion to the first row the selection returns; Delete marks it and
        ' Update writes it back, in that order.
        For Each ado1 As FCLib.cAdo In sl1
            ado1.Delete()
            ado1.Update()
            Exit For
        Next
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True
    End Function

    ''' <summary>
    ''' Builds mShizisyoList for the selected user: the instruction sheets whose FK_計画基準 matches one
    ''' of the user's basic-plan rows with サービス区分 13. The sheets keep the query order, plan number
    ''' then instruction number, both descending. Each sheet is added once, because the inner loop
    ''' stops at the first matching plan.
    ''' </summary>
    Private Sub s_InitShizisyo()
        Me.mKihonList = FirstCareV5.cデータ_基本.MakeList(Of cデータ_提供サービス計画書_基本)("T_サービス計画_提供_基本情報", [String].Format("[FK_利用者] = '{0}' and [サービス区分] = '{1}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), 13), "[計画書番号] desc", "", Nothing)
        Dim ary_Shizisyo() As cデータ_提供サービス計画書_訪問看護指示書 = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護指示書)("T_サービス計画_提供_訪問看護指示書", [String].Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")), "Order By [計画書番号] desc , [指示書番号] desc", "", Nothing)
        Dim count As Integer = 0
        For Each ShiS As cデータ_提供サービス計画書_訪問看護指示書 In ary_Shizisyo
            For Each ki As cデータ_提供サービス計画書_基本 In mKihonList
                If ki.PK_計画基準 = ShiS.FK_計画基準 Then
                    ' The array grows by one slot per match.
                    ReDim Preserve mShizisyoList(count)
                    mShizisyoList(count) = ShiS
                    count = count + 1
                    Exit For
                End If
            Next
        Next
        ' With no matches, count is 0 and the upper bound becomes -1, which leaves an empty array,
        ' so the count helpers' loops do nothing.
        ReDim Preserve mShizisyoList(count - 1)
    End Sub
    ''' <summary>
    ''' Ordinal of this visit within its day: 1 plus the number of this user's records on the same
    ''' date with an earlier start time whose instruction sheet is in mShizisyoList. Example:
    ''' records at "09:00" and "13:00" on the same day, with this one at "13:00", give 2. An unset
    ''' 訪問日時 gives 1.
    ''' </summary>
    Private Function f_GetKaisuByDay() As Integer
        Dim Kaisu As Integer = 1
        ' For a Date, Nothing is the default value, so this tests whether a visit date was
        ' entered.
        If Me.訪問日時 <> Nothing Then
            Dim iTaisyousyoList As New List(Of Integer)
            Dim sl1 As New FCLib.SelectAll("T_サービス計画_提供_訪問看護記録書Ⅱ", [String].Format("[FK_利用者] = '{0}' and [訪問日時] = '{1}' ", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), FCLib.fc.d日付関係.西暦YMD_Date(Me.訪問日時)), "", Nothing)
            For Each ado As FCLib.cAdo In sl1
                If ado.GetString("訪問日時_開始時刻") < Me.訪問日時_開始時刻 Then
                    iTaisyousyoList.Add(ado.GetInt("FK_指示書基準"))
                End If
            Next
            ' Records under instruction sheets not in mShizisyoList are not counted, so the result
            ' depends on s_InitShizisyo having run.
            For Each iI As Integer In iTaisyousyoList
                For Each sht As cデータ_提供サービス計画書_訪問看護指示書 In mShizisyoList
                    If iI = sht.PK_指示書基準 Then
                        Kaisu = Kaisu + 1
                        Exit For
                    End If


                Next
            Next
        Else
            Kaisu = 1
        End If

        Return Kaisu

    End Function

    ''' <summary>
    ''' Ordinal of this visit within its month: 1 plus the number of this user's records that month
    ''' that come earlier, either by 訪問日時 or, on an equal 訪問日時, by start-time text. A record counts
    ''' only if its instruction sheet is in mShizisyoList. Example: two earlier visits this month
    ''' under listed sheets give 3. An unset 訪問日時 gives Integer.MinValue, which the caller prints as
    ''' a blank.
    ''' </summary>
    Private Function f_GetKaisuByMonth() As Integer
        Dim Kaisu As Integer = 1
        If Me.訪問日時 <> Nothing Then
            Dim iTaisyousyoList As New List(Of Integer)
            Dim sl1 As New FCLib.SelectAll("T_サービス計画_提供_訪問看護記録書Ⅱ", [String].Format("[FK_利用者] = '{0}' and [訪問日時] between '{1}' and '{2}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), FCLib.fc.d日付関係.月初(Me.訪問日時), FCLib.fc.d日付関係.月末_最終時間(Me.訪問日時)), "[訪問日時] asc", Nothing)
            For Each ado As FCLib.cAdo In sl1
                Dim adoDate As Date = ado.GetDate("訪問日時")
                If DateTime.Compare(adoDate, Me.訪問日時) < 0 Then
                    iTaisyousyoList.Add(ado.GetInt("FK_指示書基準"))
                ElseIf DateTime.Compare(adoDate, Me.訪問日時) = 0 Then
                    If ado.GetString("訪問日時_開始時刻") < Me.訪問日時_開始時刻 Then
                        iTaisyousyoList.Add(ado.GetInt("FK_指示書基準"))
                    End If
                End If


            Next

            For Each iI As Integer In iTaisyousyoList
                For Each sht As cデータ_提供サービス計画書_訪問看護指示書 In mShizisyoList
                    If iI = sht.PK_指示書基準 Then
                        Kaisu = Kaisu + 1
                        Exit For
                    End If


                Next
            Next
        Else
            Kaisu = Integer.MinValue
        End If

        Return Kaisu

    End Function
    ''' <summary>
    ''' Stay length in minutes as text, computed as end time minus start time; for example, "10:00"
    ''' to "11:30" gives "90". If either time is empty, including Nothing (which VB compares equal
    ''' to ""), two spaces are returned so the printed sentence keeps its layout.
    ''' </summary>
    Private Property _TaizaiZikan As String
        Get
            Dim l_TimeSpan As TimeSpan
            If "" <> 訪問日時_開始時刻 AndAlso "" <> 訪問日時_終了時刻 Then

                l_TimeSpan = FCLib.DateJp.CDate(訪問日時_終了時刻) - FCLib.DateJp.CDate(訪問日時_開始時刻)

                Return CStr(l_TimeSpan.TotalMinutes)

            Else
                Return "  "
            End If
        End Get
        Set(value As String)

        End Set
    End Property

    ''' <summary>
    ''' Loads the linked vital record through f_Load1Data on every read and keeps nothing, so the
    ''' print code loads it once per vital line it fills.
    ''' </summary>
    Public ReadOnly Property _MyVital As cデータ_バイタル
        Get
            Return cデータ_バイタル.f_Load1Data(Me.FK_バイタル)
        End Get

    End Property

    ''' <summary>
    ''' Publicな'実施項目が付属するfieldInfoをkeyにし、bool型fieldのセットされているvalueをdictionaryにセットするよ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property _ZissiKangoNaiyoList As Dictionary(Of String, Boolean)
        Get
            ' Creates a fresh dictionary on each read, keyed by field name minus its first five
            ' characters, so 実施項目_バイタルサイン becomes バイタルサイン. Only Boolean fields are taken, which
            ' leaves out the _分類 strings, the _テキスト strings and the GAF value. Entries follow the
            ' order returned by MyPublicFieldList, and that is the order in which the checkboxes
            ' print.
            mDic実施看護内容 = New Dictionary(Of String, Boolean)
            For Each fi1 In Me.MyPublicFieldList
                If InStr(fi1.Name, "実施項目") > 0 Then
                    If fi1.FieldType.Name = "Boolean" Then

                        mDic実施看護内容.Add(Mid(fi1.Name, 6, Len(fi1.Name) - 5), CBool(fi1.GetValue(Me)))
                    End If
                End If
            Next
            Return mDic実施看護内容
        End Get
    End Property

    ''' <summary>
    ''' Rows still free on the current page: 59 minus the rows used on page 0, or 66 minus the rows
    ''' used on a later page. Example: 9 rows used on page 0 leaves 50. A result of 0 or less is the
    ''' signal for f_ChangePage_複数行対応でない項目 to break the page.
    ''' </summary>
    Private Function Int書き込み可能行数(Page数 As Integer) As Integer
        If Page数 = 0 Then
            Return 59 - Int1ページ目書き込み行
        End If


        Return Int2ページ目以降行数 - Int1ページ目書き込み行
    End Function

    ''' <summary>
    ''' Lays out the whole record into printDataList, starting 220 below the first cell's position.
    ''' Fixed rows are placed cell by cell with CellCopy, each copy positioned relative to the
    ''' previous cell; text blocks go through the タイプ1 and タイプ2 helpers, which may start new pages.
    ''' RefTop carries the next free vertical position. On return, printDataList holds the last
    ''' page, earlier pages sit in PrintDataListOfList, and every page has its header.
    ''' </summary>
    Public Sub Print記録書Ⅱ(kd As cデータ_提供サービス計画書_基本情報_訪問看護, printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef RefTop As Integer, 印刷種別 As Integer, i指示書番号 As Integer, iIsヘッダー印刷なし As Boolean)
        ' Must run first, because f_GetKaisuByMonth and f_GetKaisuByDay below read mShizisyoList.
        Me.s_InitShizisyo()
        Dim defaultGyoheight As Integer = 35

        ' The shared row counter restarts for each printed record.
        Int1ページ目書き込み行 = 0

        Dim pdRec As New c印刷_Cell
        printDataList.Add(pdRec)


        With pdRec
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = False
            .BackColor = mPrintBackColor_Gray
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top += 220
            .height = defaultGyoheight + 10
            .left = .left
            .width = 210
            .Text1 = "利用者氏名"
        End With
        ' The first row's fixed widths add up to 1080, so a name width of printWidth - 1080 makes
        ' the row fill the page; for example, printWidth 1500 gives 420.
        Dim NameWidth As Integer = 300 + (printWidth - 1380)
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .BackColor = Color.Transparent
            .width = NameWidth
            Dim kantan As String = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.利用者_氏名, 0), "様", True)
            Dim nameInputCell As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行優先後2行分割(printDataList, pdRec, kantan, 0, 4, " ", 4, 0, 0)
            .BackColor = Color.White
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .width = 190
            ' Integer.MinValue from f_GetKaisuByMonth means there is no visit date, and the count
            ' prints as a blank.
            .Text1 = "第" & CStr(IIf(Int32.MinValue = Me.f_GetKaisuByMonth, " ", Me.f_GetKaisuByMonth)) & "回／月"
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .width = 310
            .Text1 = "2回目・3回目／日"
        End With
        ' A frameless, zero-width cell over the "2回目・3回目" label draws the circle. It moves 20
        ' right to mark the second visit of the day or 140 right to mark the third; any other
        ' count removes the circle.
        Dim tmpCell As c印刷_Cell = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.左へコピー, 1)
        With tmpCell
            .NoFrame = True
            .WithCircle = 15
            .width = 0
            If 2 = Me.f_GetKaisuByDay Then
                .left += 20
            ElseIf 3 = Me.f_GetKaisuByDay Then
                .left += 140
            Else
                .WithCircle = 0
            End If
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .width = 150
            .Text1 = "保険区分"
            .BackColor = mPrintBackColor_Gray
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .width = 220
            .Text1 = Me.保険区分
            If Me.Is精神 Then
                .Text1 += "（精神）"
            End If
            .BackColor = Color.White
        End With
        ' The second row starts again at the left margin and uses the same name width, so its
        ' columns line up with the first row.
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .NoFrame = False
            .left = 0
            .Text1 = "看護師等氏名"
            .width = 210
            .Fontsize = 9
            .BackColor = mPrintBackColor_Gray
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)

        With pdRec
            .width = NameWidth
            .Fontsize = 10
            .NoFrame = True
            Dim item1 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行優先後2行分割(printDataList, pdRec, Me.訪問者, 0, 4, " ", 4, 0, 0)
            .BackColor = Color.White
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .NoFrame = False
            .Text1 = "訪問職種"
            .width = 160
            .BackColor = mPrintBackColor_Gray
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            ' The last cell of a row takes whatever width remains up to printWidth.
            .width = printWidth - .left

            .Text1 = Me.訪問職種

            .BackColor = Color.White
        End With


        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .NoFrame = False
            .left = 0
            .Text1 = "訪問年月日"
            .width = 200
            .BackColor = mPrintBackColor_Gray
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            ' For psychiatric records, the date cell is narrowed to 840 to leave room for the
            ' facility columns that follow.
            If Me.Is精神 Then
                .width = 840
            Else
                .width = printWidth - .left
            End If

            ' An unset date prints a blank era-date template; both forms append the start time,
            ' end time and stay length.
            If Not FCLib.mAdo.isNullDate(Me.訪問日時) Then
                .Text1 = FCLib.fc.d日付関係.和暦YMD(Me.訪問日時, False) & Me.訪問日時_開始時刻 & "～" & Me.訪問日時_終了時刻 & "（滞在時間" & Me._TaizaiZikan & "分間）"
            Else
                .Text1 = "　　　年　月　日 " & Me.訪問日時_開始時刻 & "～" & Me.訪問日時_終了時刻 & "（滞在時間" & Me._TaizaiZikan & "分間）"
            End If
            .BackColor = Color.White
        End With
        If Me.Is精神 Then
            pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
            With pdRec
                .NoFrame = False
                .Text1 = "施設名"
                .width = 115
                .BackColor = mPrintBackColor_Gray
            End With
            pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
            With pdRec

                .width = printWidth - .left
                .Text1 = Me.精神_施設名
                .BackColor = Color.White
            End With
        End If

        ' The left column, 500 wide, holds the visit add-on lines and vitals. Each vital line is a
        ' 100-wide gray label and a 400-wide value, with the unit drawn right-aligned in a copy
        ' laid over the value cell.
        Dim wkLeft As Integer = 500

        Dim wklefthalf As Integer = 100
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .left = 0

            .height = 40
            .width = wkLeft
            If Me.Is長時間訪問 Then
                .Text1 = "■長時間訪問看護加算" & CStr(FCLib.fc.ToInt(Me._TaizaiZikan, False)) & "分"
            Else
                .Text1 = "□長時間訪問看護加算"
            End If

        End With
        ' Top of the add-on lines. s_Print実施した看護の内容 draws the performed-items box from here down
        ' to the end of the vitals, to the right of the left column.
        Dim tmpTop As Integer = pdRec.top
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            If Me.Is緊急訪問 Then
                .Text1 = "■緊急訪問看護加算　"
            Else
                .Text1 = "□緊急訪問看護加算"
            End If

        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .Text1 = ""
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .width = wklefthalf
            .Text1 = "体温"
            .BackColor = mPrintBackColor_Gray
        End With

        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .width = wkLeft - wklefthalf
            .Text1 = Me._MyVital.体温
            .BackColor = Color.White
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
        End With


        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.左へコピー, 1)
        With pdRec
            .Text1 = "℃ "
            .TextAlignH = en.印刷セル_テキスト印刷位置.Right
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .left = 0
            .width = wklefthalf
            .Text1 = "脈拍"
            .BackColor = mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .width = wkLeft - wklefthalf
            .Text1 = Me._MyVital.脈拍
            .BackColor = Color.White
        End With


        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.左へコピー, 1)
        With pdRec
            .Text1 = "回／分 "
            .TextAlignH = en.印刷セル_テキスト印刷位置.Right
        End With

        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .left = 0
            .width = wklefthalf
            .Text1 = "呼吸"
            .BackColor = mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .width = wkLeft - wklefthalf
            .Text1 = Me._MyVital.呼吸
            .BackColor = Color.White
        End With


        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.左へコピー, 1)
        With pdRec
            .Text1 = "回／分 "
            .TextAlignH = en.印刷セル_テキスト印刷位置.Right
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .left = 0

            .width = wklefthalf
            .Text1 = "血圧"
            .BackColor = mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .width = wkLeft - wklefthalf
            .Text1 = "高" & Me._MyVital.血圧_高 & "／低" & Me._MyVital.血圧_低
            .BackColor = Color.White

        End With

        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.左へコピー, 1)
        With pdRec

            .Text1 = "mmHg "
            .TextAlignH = en.印刷セル_テキスト印刷位置.Right
        End With

        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .left = 0
            .width = wklefthalf
            .Text1 = "SPO2"
            .BackColor = mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .width = wkLeft - wklefthalf
            .Text1 = Me._MyVital.酸素
            .BackColor = Color.White

        End With

        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.左へコピー, 1)
        With pdRec

            .Text1 = "％ "
            .TextAlignH = en.印刷セル_テキスト印刷位置.Right
        End With

        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .left = 0
            .width = wklefthalf
            .Text1 = "体重"
            .BackColor = mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .width = wkLeft - wklefthalf
            ' A weight of "" or "0" is printed blank.
            If "" = Me._MyVital.体重 OrElse "0" = Me._MyVital.体重 Then

                .Text1 = ""
            Else
                .Text1 = Me._MyVital.体重
            End If

            .BackColor = Color.White

        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.左へコピー, 1)
        With pdRec
            .Text1 = "kg "
            .TextAlignH = en.印刷セル_テキスト印刷位置.Right

        End With
        ' Nine rows: two add-on lines, one blank line and six vital lines.
        Int1ページ目書き込み行 += 9


        RefTop = pdRec.top + pdRec.height
        Dim iyoseLeft As Integer = 500
        Dim defaultGyoheightShou As Integer = 40
        ' wkLeft is passed as the box's left edge, and RefTop (the bottom of the vitals) as its
        ' lower bound.
        s_Print実施した看護の内容(kd, printWidth, printDataList, tmpTop, wkLeft, RefTop, 印刷種別)
        Dim ThisBlockPdList As New List(Of List(Of c印刷_Cell))
        Dim ThisBlockGyoList As New List(Of List(Of c複数行))
        Dim wGyoList As New List(Of c複数行)
        Dim wGyo As New c複数行

        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            ' Each text block is a c複数行 with heading lines from MakeSentence and body lines from
            ' 行指定MakeSentence. Both arrays are then resized to 行数 so heading and body have the
            ' same number of entries; the printing helpers read from entry 1.
            .見出し = MakeSentence("バイタルメモ", 6, vbCrLf, False)
            .本文 = 行指定MakeSentence(fc.s文字関係.DecodeChar(Me._MyVital.コメント, True), defaultGyoheightShou, 1)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        Dim ioPageNo As Integer = 0

        ' Each observation block gets a 500-wide heading and the remaining width for its body, and
        ' may start a new page; ioPageNo counts the pages closed so far.
        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, iyoseLeft, printWidth - iyoseLeft)

        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("看護・リハビリテーションの内容", 15, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.観察事項_褥瘡, defaultGyoheightShou, 1)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, iyoseLeft, printWidth - iyoseLeft)


        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("食事・水分", 5, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.観察事項_食事水分, defaultGyoheightShou, 1)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, iyoseLeft, printWidth - iyoseLeft)


        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("排泄", 4, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.観察事項_排泄, defaultGyoheightShou, 1)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, iyoseLeft, printWidth - iyoseLeft)

        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("皮膚の状態", 5, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.観察事項_皮膚の状態, defaultGyoheightShou, 1)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, iyoseLeft, printWidth - iyoseLeft)




        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("精神状態", 4, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.観察事項_精神状態, defaultGyoheightShou, 1)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, iyoseLeft, printWidth - iyoseLeft)

        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("睡眠・休養", 5, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.観察事項_睡眠休養, defaultGyoheightShou, 1)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, iyoseLeft, printWidth - iyoseLeft)

        ' Reserves five rows for the face-scale block. If adding them leaves no room, the page is
        ' closed and the rows are counted again on the new page; otherwise RefTop returns to its
        ' saved value. The same reserve-then-check pattern guards each fixed block below.
        Dim tmpPageTop As Integer = RefTop
        Dim GyoKazu As Integer = 5
        Int1ページ目書き込み行 += GyoKazu
        Dim isClosenPage As Boolean = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, ioPageNo)
        If isClosenPage = False Then
            RefTop = tmpPageTop
        Else
            Int1ページ目書き込み行 += GyoKazu
        End If

        Dim maxWidth As Integer = printWidth

        ' A framed cell, 160 high and spanning the full width, outlines the face-scale block.
        tmpCell = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)

        With tmpCell
            .top = RefTop
            .left = 0
            .height = 160
            .width = maxWidth
            .NoFrame = False
        End With
        'フェイス判断
        Dim widthCir As Integer = 700
        ' A 700-wide gray label sits on the left of the block.
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.左へコピー, 1)
        With pdRec
            .top = RefTop
            .left = 0
            .width = widthCir
            .height = 160
            .Text1 = "フェイス判断"
            .Text2 = " [Wong-Baker FACES Pain Rating Scale]"
            .NoFrame = False
            .BackColor = mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left

        End With
        RefTop = pdRec.top + pdRec.height

        tmpCell = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With tmpCell
            .NoFrame = False
            .height = 160
            .width = maxWidth - .left
            .BackColor = Drawing.Color.Empty
        End With
        ' The scale image sits inside the right-hand part, 10 down, 50 in and 350 narrower than
        ' its cell.
        Dim faceImageCell As c印刷_Cell = tmpCell.CellCopy(tmpCell, printDataList, en.印刷セル_コピー方向.左へコピー, 1)
        With faceImageCell
            .NoFrame = True
            .top += 10
            .height = 120
            .left += 50
            .width -= 350
            .AttrHardCopy = True
            .img_data = My.Resources.WongBakerFaceScale_all
            .BackColor = Drawing.Color.Empty
        End With
        ' A strip along the bottom 30 units of the block carries the six checkboxes.
        tmpCell = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With tmpCell
            .NoFrame = True
            .top += 130
            .height = 30
            .Text1 = ""
            .BackColor = Drawing.Color.White

        End With

        ' Horizontal offsets of the six checkboxes, measured from the end of the 700-wide label.
        Dim FacePoint As Integer() = {82, 212, 343, 473, 605, 735}

        For fp As Integer = 0 To FacePoint.Length - 1
            tmpCell = tmpCell.CellCopy(tmpCell, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
            With tmpCell
                .width = 0

                .left = FacePoint(fp) + widthCir
                .BackColor = Drawing.Color.White
                ' Only the box whose index equals _faceJudge is filled; Integer.MinValue matches
                ' none.
                If fp = _faceJudge Then
                    .Text1 &= "■"
                Else
                    .Text1 &= "□"
                End If
            End With
        Next

        tmpPageTop = RefTop
        Dim KyouduGyoSuu As Integer
        Dim kianGyoSuu As Integer = 0
        Dim tmpGyoSuu As Integer
        ' The body-diagram block needs as many rows as the treatment text wraps to at 35 per line,
        ' with 15 rows as the minimum. Example: text that wraps to 20 rows gives 20, while a short
        ' text gives 15.
        If mBrivariaModule.行指定MakeSentence(Me.記録事項_人体図部分_処置内容, 35, 15).Length - 1 > 15 Then
            kianGyoSuu = mBrivariaModule.行指定MakeSentence(Me.記録事項_人体図部分_処置内容, 35, 15).Length - 1
        Else
            kianGyoSuu = 15
        End If

        ' Frame height is rows times 35 plus 10, so 15 rows give 535. One extra row is counted for
        ' the title line.
        KyouduGyoSuu = kianGyoSuu * defaultGyoheight + 10
        tmpGyoSuu = kianGyoSuu + 1
        Int1ページ目書き込み行 += tmpGyoSuu

        isClosenPage = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, ioPageNo)

        If isClosenPage = False Then
            RefTop = tmpPageTop
        Else

            Int1ページ目書き込み行 += tmpGyoSuu
        End If

        ' Saves the block's top, because the label and diagram are placed from it after RefTop has
        ' moved below the title.
        Dim sepRefTop = RefTop
        '麻痺・浮腫・褥瘡・創 等
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.左へコピー, 1)
        With pdRec
            .NoFrame = False
            .top = RefTop
            .height = 40

            .left = 0
            .width = printWidth
            .Text1 = "麻痺・浮腫・褥瘡・創 等"
            .BackColor = mPrintBackColor_Gray
        End With
        'RefTopとか制御線の作成
        RefTop = pdRec.top + pdRec.height
        ' Frame below the title that encloses the diagram and the treatment text.
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .height = KyouduGyoSuu
            .BackColor = Drawing.Color.Empty
        End With

        '線を先に書き込んであるので・・・座標が変わるのよ
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.左へコピー, 1)
        With pdRec

            .top = sepRefTop + 40
            .NoFrame = True
            .height = 50
            .Text1 = "    (正面)       (背面)"
            .BackColor = Drawing.Color.Empty
        End With

        ' A 500×450 diagram image at left 10; its right edge, 510, becomes the left edge of the
        ' treatment text.
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .top = sepRefTop + 90
            .left = 10
            .width = 500
            .height = 450

            .AttrHardCopy = True
            .img_data = My.Resources.人体図
            .BackColor = Drawing.Color.Empty
        End With

        Dim KyouduLeft As Integer = pdRec.left + pdRec.width  '.左手+幅

        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("処置内容", 2, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.記録事項_人体図部分_処置内容, 36, 15)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        ' IsCountgyo is False because these rows were already counted above, so the text is
        ' neither counted again nor split across pages. It is drawn to the right of the diagram,
        ' starting just below the title.
        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, 100, printWidth - KyouduLeft - 100, KyouduLeft, False)

        '2行の見出し項目では1行では泣き別れさせないため
        GyoKazu = 3
        ' Reserves three rows so the title line and pain-scale line of the next block are not
        ' split across a page break.
        tmpPageTop = RefTop
        Int1ページ目書き込み行 += GyoKazu
        isClosenPage = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, ioPageNo)
        If isClosenPage = False Then
            RefTop = tmpPageTop
        Else
            Int1ページ目書き込み行 += GyoKazu
        End If

        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .left = 0
            .top = RefTop
            .height = defaultGyoheight + 10
            .width = printWidth
            .Text1 = "緩和ケア・ターミナルケアの状況"
            .BackColor = mPrintBackColor_Gray
            .NoFrame = False
        End With
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .Text1 = "ペインスケール"
            .width = 500
            .height = 70
            .BackColor = mPrintBackColor_Gray

        End With

        tmpCell = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        With tmpCell
            .Fontsize += 1
            .width = printWidth - .left
            .Text1 = " （０  １  ２  ３  ４  ５  ６  ７  ８  ９  10）"
            .BackColor = Color.White
        End With
        ' A frameless, zero-width circle cell over the printed scale.
        Dim codeschePdCell As c印刷_Cell = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
        'ペインスケール
        With codeschePdCell
            .NoFrame = True
            .WithCircle = 20
            .width = 0
            .left = 500
            ' Example: a value of 3 puts the circle at 500 + 240 + 5 = 745; a value of 0 draws no
            ' circle.
            If 0 <> ペインスケール_値 Then
                .left += 80 * ペインスケール_値 + 5
            Else
                .WithCircle = 0
            End If

            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .Isレポート機能からの呼び出し = True
            .top -= 5
            .BackColor = Color.White
        End With

        ' RefTop follows the scale row, not the circle cell, which is shifted 5 up.
        RefTop = tmpCell.top + tmpCell.height


        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("その他", 4, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.記録事項_緩和ケア, 49, 1)

            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)


        ' The remaining text blocks use a 200-wide heading and the rest of the width for the body.
        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, 200, printWidth - 200)

        ' One row is reserved for the section title line below.
        GyoKazu = 1
        Dim tmpGyoTop As Integer = RefTop
        Int1ページ目書き込み行 += GyoKazu
        isClosenPage = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, ioPageNo)
        If isClosenPage = False Then
            RefTop = tmpGyoTop
        Else
            Int1ページ目書き込み行 += GyoKazu
        End If

        '問題点及びニード、指導内容など
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)

        With pdRec
            .top = RefTop
            .left = 0
            .width = printWidth - .left
            .height = defaultGyoheight + 10

            .Text1 = "問題点及びニード、指導内容など"
            .NoFrame = False
            .BackColor = mPrintBackColor_Gray
        End With
        RefTop = pdRec.top + pdRec.height
        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("食事状況", 4, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.記録事項_問題点_食事状況, 49, 1)

            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)


        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, 200, printWidth - 200)

        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("睡眠状況", 4, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.記録事項_問題点_睡眠状況, 49, 1)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, 200, printWidth - 200)

        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("服薬状況", 4, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.記録事項_問題点_服薬状況, 49, 1)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, 200, printWidth - 200)

        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("その他", 4, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.記録事項_問題点_その他, 49, 1)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, 200, printWidth - 200)


        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("介護者の状況及び指導内容", 12, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.記録事項_介護者の状況, 55, 1)
            ' The heading is kept to a single entry because タイプ2 prints it as one full-width bar
            ' above the body rather than beside it.
            ReDim Preserve .見出し(1)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        ' タイプ2 stacks heading and body at full page width, and first moves to a new page if the
        ' block would not fit.
        s_Print記録書Ⅱ_複数行タイプ2(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, printWidth)

        ' GyoKazu is both the minimum row count passed to 行指定MakeSentence and the number of rows
        ' s_do改ページ requires to remain before the block starts.
        GyoKazu = 2
        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("主治医・他機関への連絡", 6, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.主治医への連絡, 49, GyoKazu)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)

        s_do改ページ_2行の見出し項目では1行では泣き別れさせないため(GyoKazu, ioPageNo, RefTop, printDataList, ThisBlockPdList)
        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, 200, printWidth - 200)

        GyoKazu = 2
        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("ケアマネジャーへの連絡", 6, vbCrLf, False)
            .本文 = 行指定MakeSentence(ケアマネへの連絡, 49, GyoKazu)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)
        Me.s_do改ページ_2行の見出し項目では1行では泣き別れさせないため(GyoKazu, ioPageNo, RefTop, printDataList, ThisBlockPdList)

        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, 200, printWidth - 200)


        GyoKazu = 1
        tmpPageTop = RefTop
        Int1ページ目書き込み行 += GyoKazu

        '次回準備するもの
        isClosenPage = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, ioPageNo)
        If isClosenPage = False Then
            RefTop = tmpPageTop
        Else
            Int1ページ目書き込み行 += GyoKazu
        End If

        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .top = RefTop
            .left = 0
            .width = 200
            .height = 40
            .Text1 = "次回訪問予定"
            .BackColor = mPrintBackColor_Gray
        End With
        ' These placeholders are printed unless DateJpModule.IsDate accepts the time text.
        Dim Y_Date As String = "  ：  "
        Dim O_date As String = "  ：  "
        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)

        With pdRec
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .NoFrame = False
            .width = printWidth - .left
            If DateJpModule.IsDate(次回訪問予定日_開始時刻) Then Y_Date = 次回訪問予定日_開始時刻
            If DateJpModule.IsDate(次回訪問予定日_終了時刻) Then O_date = 次回訪問予定日_終了時刻
            ' An unset date prints the blank era-date template.
            If Not FCLib.mAdo.isNullDate(次回訪問予定日) Then
                .Text1 = "  " & FCLib.fc.d日付関係.和暦YMD(次回訪問予定日, False) & " " & Y_Date & " ～ " & O_date
            Else
                .Text1 = "  　　　年　月　日 " & Y_Date & " ～ " & O_date
            End If

            .BackColor = Color.White
        End With
        RefTop = pdRec.top + pdRec.height
        GyoKazu = 2

        ThisBlockGyoList = New List(Of List(Of c複数行))
        wGyoList = New List(Of c複数行)
        wGyo = New c複数行
        With wGyo
            .見出し = MakeSentence("次回準備するもの", 6, vbCrLf, False)
            .本文 = 行指定MakeSentence(Me.次回用意するもの, 49, 2)
            ReDim Preserve .見出し(.行数)
            ReDim Preserve .本文(.行数)
            wGyoList.Add(wGyo)
        End With
        ThisBlockGyoList.Add(wGyoList)
        Me.s_do改ページ_2行の見出し項目では1行では泣き別れさせないため(GyoKazu, ioPageNo, RefTop, printDataList, ThisBlockPdList)
        s_Print記録書Ⅱ_複数行タイプ1(ThisBlockGyoList, printWidth, printDataList, ThisBlockPdList, RefTop, ioPageNo, 200, printWidth - 200)
        'プリントみだし-----
        Dim iCount As Integer = 1
        ' Each page closed during layout gets its header and a page number 1, 2, … in the order
        ' the pages were closed.
        For Each printitemlist As List(Of c印刷_Cell) In ThisBlockPdList
            s_PrintHeader(kd, printWidth, printitemlist, iCount, 印刷種別, i指示書番号, iIsヘッダー印刷なし)
            iCount = iCount + 1
        Next
        ' The page still open is the last one; its number is the count of closed pages plus one.
        s_PrintHeader(kd, printWidth, printDataList, ioPageNo + 1, 印刷種別, i指示書番号, iIsヘッダー印刷なし)

    End Sub
    ''' <summary>
    ''' Starts a new page when fewer than i印刷行数 rows remain, so a block needing that many rows is
    ''' not split. The full list goes to PrintDataListOfList and the block list, RefTop restarts at
    ''' 200, the counter returns to 0, and the caller receives a new empty list through the ByRef
    ''' parameter. Unlike f_ChangePage_複数行対応でない項目, it adds no starting cell.
    ''' </summary>
    Private Sub s_do改ページ_2行の見出し項目では1行では泣き別れさせないため(i印刷行数 As Integer, ByRef ioPage数 As Integer, ByRef ioRefTop As Integer, ByRef ioPrintDataList As List(Of c印刷_Cell), ThisBlockPdList As List(Of List(Of c印刷_Cell)))
        If Int書き込み可能行数(ioPage数) < i印刷行数 Then
            ioRefTop = 200
            Int1ページ目書き込み行 = 0
            ioPage数 += 1

            PrintDataListOfList.Add(ioPrintDataList)
            ThisBlockPdList.Add(ioPrintDataList)
            ioPrintDataList = New List(Of c印刷_Cell)
        End If

    End Sub

    ''' <summary>
    ''' Fills the box to the right of the vitals with checkboxes for the performed items; the box
    ''' runs from iTop to iRefTop. Items go four cells per line, with the "（実施した内容）" title as the
    ''' first cell of the first line. Each new cell is copied to the right or, after the fourth,
    ''' down to RefLeft. Unchecked その他 items are skipped and counted in sonotaNum.
    ''' </summary>
    Public Sub s_Print実施した看護の内容(kd As cデータ_提供サービス計画書_基本情報_訪問看護, printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef iTop As Integer, ByRef RefLeft As Integer, iRefTop As Integer, 印刷種別 As Integer)
        Dim gyoCount As Integer = 0
        Dim sonotaNum As Integer = 0

        Dim pdRec As New c印刷_Cell
        With pdRec
            .top = iTop
            .left = RefLeft
            .width = printWidth - .left
            .height = iRefTop - iTop
            .NoFrame = False
        End With
        printDataList.Add(pdRec)

        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .top = iTop + 2
            .left = RefLeft
            .width = 330
            .height = 30
            .NoFrame = True
            .Text1 = "（実施した内容）"
        End With
        printDataList.Add(pdRec)

        ' The item order comes from _ZissiKangoNaiyoList.
        For Each kvp As KeyValuePair(Of String, Boolean) In Me._ZissiKangoNaiyoList

            If InStr(kvp.Key, "その他") > 0 AndAlso False = kvp.Value Then
                sonotaNum += 1

            Else

                gyoCount += 1
                ' After three cells follow a line's first cell, the next cell starts a new line at
                ' RefLeft. Example: items 1 to 3 follow the title, item 4 begins line two, and
                ' items 5 to 7 follow it.
                If 4 = gyoCount Then
                    pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
                    pdRec.left = RefLeft
                    gyoCount = 0

                Else
                    pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
                End If
                ' GAF is printed only for psychiatric records whose visit year-month is at least
                ' the constant compared here; otherwise the loop moves on.
                If "GAF尺度判定" = kvp.Key Then
                    If Me.Is精神 = False OrElse 202004 > FCLib.fc.d日付関係.西暦YM_Int(Me.訪問日時) Then
                        Continue For
                    End If
                    ' GAF moves down to a new line when it would land in the third or fourth cell,
                    ' or in the second cell after skipped その他 items. It then sits in the second
                    ' cell of its line, and the count restarts at 1.
                    If 2 = gyoCount OrElse 3 = gyoCount OrElse (gyoCount = 1 AndAlso 0 <> sonotaNum) Then
                        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.下へコピー, 1)
                        pdRec.left = RefLeft
                        gyoCount = 0
                    End If

                    If gyoCount = 0 Then
                        pdRec = pdRec.CellCopy(pdRec, printDataList, en.印刷セル_コピー方向.右へコピー, 1)
                    End If
                    gyoCount = 1
                End If



                With pdRec

                    If kvp.Value Then

                        .Text1 = "■"
                    Else
                        .Text1 = "□"
                    End If

                    ' A checked その他 prints its custom text instead of its name; an unchecked one
                    ' never reaches this point.
                    If "その他１" = kvp.Key AndAlso kvp.Value Then
                        .Text1 += Me.実施項目_その他１_テキスト
                    ElseIf "その他２" = kvp.Key AndAlso kvp.Value Then
                        .Text1 += Me.実施項目_その他２_テキスト
                    ElseIf "その他３" = kvp.Key AndAlso kvp.Value Then
                        .Text1 += Me.実施項目_その他３_テキスト
                    ElseIf "その他４" = kvp.Key AndAlso kvp.Value Then
                        .Text1 += Me.実施項目_その他４_テキスト
                    ElseIf "GAF尺度判定" = kvp.Key Then
                        .Text1 += "GAF "
                    Else
                        .Text1 += kvp.Key
                    End If
                    ' The category is padded with spaces and cut to two characters, so "全身" prints
                    ' "清拭（全身）" and an empty category prints blank brackets.
                    If "清拭" = kvp.Key AndAlso kvp.Value Then
                        .Text1 += "（" & Mid(Me.実施項目_清拭_分類 & fc.s文字関係.RepeatString(2, "  "), 1, 2) & "）"
                    End If
                    If "吸引" = kvp.Key AndAlso kvp.Value Then
                        .Text1 += "（" & Mid(Me.実施項目_吸引_分類 & fc.s文字関係.RepeatString(2, "  "), 1, 2) & "）"
                    End If
                    ' The score is right-aligned in three characters; for example, "45" prints "
                    ' 45点".
                    If "GAF尺度判定" = kvp.Key AndAlso kvp.Value Then
                        .Text1 += fc.s文字関係.MidRight("   " & Me.実施項目_GAF尺度判定値, 3) & "点"
                        If Me.GAF_家族への訪問 Then
                            .Text1 += "（家族への訪問看護のため判定なし）"
                        End If
                    End If

                    ' Names longer than nine characters use the smaller font so they fit the cell.
                    If Len(kvp.Key) > 9 Then
                        .FontSet(8, "ＭＳ ゴシック", False, False)
                    Else
                        .FontSet(9, "ＭＳ ゴシック", False, False)
                    End If
                End With
            End If
        Next

    End Sub

    ''' <summary>
    ''' callerのライブラビリティのため、最大数をカウントしているコードを持つよ
    ''' </summary>
    ''' <param name="iGyoList"></param>
    ''' <param name="printWidth"></param>
    ''' <param name="printDataList"></param>
    ''' <param name="ThisBlockPdList">プリントデータリストの世界を戻すために・・・</param>
    ''' <param name="RefTop"></param>
    ''' <param name="Page数"></param>
    ''' <param name="i見出しWidth"></param>
    ''' <param name="i本文Width"></param>
    ''' <param name="iLeft"></param>
    ''' <param name="IsCountgyo"></param>
    ''' <remarks></remarks>
    Private Sub s_Print記録書Ⅱ_複数行タイプ1(iGyoList As List(Of List(Of m印刷処理.c複数行)), printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), ByRef RefTop As Integer, ByRef Page数 As Integer, i見出しWidth As Integer, i本文Width As Integer, Optional iLeft As Integer = 0, Optional IsCountgyo As Boolean = True)
        ' Prints a list of text blocks with the heading column beside the body. When IsCountgyo is
        ' True, ChangePageList_訪問看護計画書専用 first splits the blocks into pages, using the rows free
        ' on the current page and the rows of a full later page. Each page after the first closes
        ' the current cell list, restarts RefTop at 200 and increments Page数. Rows are added to
        ' the shared counter block by block, and a block with zero rows produces no output.
        Dim Left As Integer = iLeft
        Dim PageACount As Integer
        Dim printPageList As New List(Of List(Of List(Of c複数行)))
        If IsCountgyo Then
            printPageList = m印刷処理.ChangePageList_訪問看護計画書専用(iGyoList, Me.Int書き込み可能行数(Page数), Int2ページ目以降行数, True)
        Else
            printPageList.Add(iGyoList)
        End If
        PageACount = 0
        For Each pageGyoList As List(Of List(Of c複数行)) In printPageList
            PageACount += 1
            If 1 <> PageACount Then
                RefTop = 200
                Me.Int1ページ目書き込み行 = 0
                Page数 = Page数 + 1

                PrintDataListOfList.Add(printDataList)
                ThisBlockPdList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            Dim l_BlockKaisu As Integer = 0
            For Each kmList As List(Of c複数行) In pageGyoList
                l_BlockKaisu = l_BlockKaisu + 1
                If IsCountgyo Then
                    Me.Int1ページ目書き込み行 = Me.Int1ページ目書き込み行 + kmList(0).行数
                End If
                If 0 <> kmList(0).行数 Then
                    s_ExecPrintタイプ1(PageACount, printDataList, RefTop, kmList, l_BlockKaisu, printWidth, i見出しWidth, i本文Width, Left)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' callerのライブラビリティのため、最大数をカウントしているコードを持つよ
    ''' </summary>
    ''' <param name="iGyoList"></param>
    ''' <param name="printWidth"></param>
    ''' <param name="printDataList"></param>
    ''' <param name="ThisBlockPdList"></param>
    ''' <param name="RefTop"></param>
    ''' <param name="Page数"></param>
    ''' <param name="iWidth"></param>
    ''' <param name="iLeft"></param>
    ''' <remarks></remarks>
    Private Sub s_Print記録書Ⅱ_複数行タイプ2(iGyoList As List(Of List(Of m印刷処理.c複数行)), printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), ByRef RefTop As Integer, ByRef Page数 As Integer, iWidth As Integer, Optional iLeft As Integer = 0, Optional IsCountGyo As Boolean = True)
        ' Prints blocks with the heading above the body and tries to keep each block whole. As a
        ' trial, the entries beyond the first in each heading and body are added to the counter;
        ' if that leaves no room the page is closed before printing, otherwise the counter is
        ' restored. The blocks are then split with the vertical page splitter and printed page by
        ' page as in タイプ1, but only blocks with more than one heading or body entry are drawn.
        Dim KokomadeInt1ページ目書き込み行 = Int1ページ目書き込み行

        For Each gyokan As List(Of m印刷処理.c複数行) In iGyoList
            For Each i1複数行 As m印刷処理.c複数行 In gyokan
                If Not (i1複数行.見出し Is Nothing) AndAlso 1 < i1複数行.見出し.Length Then
                    Int1ページ目書き込み行 += i1複数行.見出し.Length - 1
                End If
                If Not (i1複数行.本文 Is Nothing) AndAlso 1 < i1複数行.本文.Length Then
                    Int1ページ目書き込み行 += i1複数行.本文.Length - 1
                End If

            Next
        Next
        Dim isClosenPage = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, Page数)
        ' When the page was closed, f_ChangePage_複数行対応でない項目 has already reset the counter, so only
        ' RefTop is set here.
        If isClosenPage Then
            RefTop = 200
        Else
            Int1ページ目書き込み行 = KokomadeInt1ページ目書き込み行
        End If
        Dim Left As Integer = iLeft
        Dim PageCount As Integer
        Dim printPageList As New List(Of List(Of List(Of m印刷処理.c複数行)))
        If IsCountGyo Then
            printPageList = m印刷処理.ChangePageList_Vertical_訪問看護計画書専用(iGyoList, Me.Int書き込み可能行数(Page数), Int2ページ目以降行数, True)
        Else
            printPageList.Add(iGyoList)
        End If

        PageCount = 0
        For Each pageGyoList As List(Of List(Of m印刷処理.c複数行)) In printPageList
            PageCount += 1
            If 1 <> PageCount Then
                RefTop = 200
                Me.Int1ページ目書き込み行 = 0
                Page数 = Page数 + 1

                PrintDataListOfList.Add(printDataList)
                ThisBlockPdList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            Dim l_BlockKaisu As Integer = 0
            For Each kmList As List(Of m印刷処理.c複数行) In pageGyoList
                l_BlockKaisu += 1
                Dim l_IsVaridList As Boolean = False
                If Not (kmList(0).見出し Is Nothing) Then
                    If 1 < kmList(0).見出し.Length Then
                        If IsCountGyo Then
                            Me.Int1ページ目書き込み行 = Me.Int1ページ目書き込み行 + kmList(0).見出し.Length - 1
                        End If
                        l_IsVaridList = True
                    End If

                End If
                If Not (kmList(0).本文 Is Nothing) Then
                    If 1 < kmList(0).本文.Length Then
                        If IsCountGyo Then
                            Me.Int1ページ目書き込み行 = Me.Int1ページ目書き込み行 + kmList(0).本文.Length - 1

                        End If
                        l_IsVaridList = True
                    End If
                End If
                If l_IsVaridList Then
                    s_ExecPrintタイプ2(PageCount, printDataList, RefTop, kmList, l_BlockKaisu, printWidth, iWidth, Left)
                End If

            Next
        Next


    End Sub

    ''' <summary>
    ''' Draws one block: a gray heading frame at iLeft, tmpShowWidth wide, with one borderless text
    ''' cell per heading line, then a white body frame to its right, showWidth2 wide, with one text
    ''' cell per body line. Arrays are read from entry 1, and an array with fewer than two entries
    ''' is padded so one empty line is drawn. RefTop ends at the bottom of the body frame.
    ''' </summary>
    Private Sub s_ExecPrintタイプ1(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer, tmpShowWidth As Integer, showWidth2 As Integer, iLeft As Integer)
        Dim Gyoheight As Integer = 35
        Dim j As Integer
        Dim pdRec As c印刷_Cell
        Dim PrintCell As c印刷_Cell
        Dim strAry() As String
        strAry = StrList(0).見出し
        If strAry.Length <= 1 Then
            ReDim Preserve strAry(1)
        End If
        ' A carriage return inside the first heading line switches the line height from 35 to 10.
        If InStr(strAry(1), vbCr) > 0 Then
            Gyoheight = 10

        End If

        pdRec = New c印刷_Cell
        pdList.Add(pdRec)

        With pdRec
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top = RefTop
            .left = iLeft
            ' Frame height is lines times line height plus 10; for example, three entries (two
            ' lines at 35) give 80.
            .height = (strAry.Length - 1) * Gyoheight + 10
            .width = tmpShowWidth
            .BackColor = mPrintBackColor_Gray

        End With
        RefTop = pdRec.top + pdRec.height

        PrintCell = pdRec.CellCopy(pdRec, pdList, en.印刷セル_コピー方向.左へコピー, 1)

        With PrintCell


            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = strAry(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top += 10
            .left += 1

            .height = Gyoheight
        End With

        For j = 2 To strAry.Length - 1
            '実際の見出し欄の内容を記述する領域
            PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            PrintCell.Text1 = strAry(j)
        Next

        strAry = StrList(0).本文


        If strAry.Length <= 1 Then
            ReDim Preserve strAry(1)
        End If

        ' The body frame height uses the body's line count with the heading's line height, so the
        ' two frames match when both arrays have the same length, which the callers arrange with
        ' ReDim Preserve.
        pdRec = pdRec.CellCopy(pdRec, pdList, en.印刷セル_コピー方向.右へコピー, 1)
        With pdRec
            .height = (strAry.Length - 1) * Gyoheight + 10
            .width = showWidth2
            .NoFrame = False
            .BackColor = Drawing.Color.White
        End With
        RefTop = pdRec.top + pdRec.height


        PrintCell = pdRec.CellCopy(pdRec, pdList, en.印刷セル_コピー方向.左へコピー, 1)
        With PrintCell
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = strAry(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top += 5
            .height = Gyoheight
        End With

        For j = 2 To strAry.Length - 1

            PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            PrintCell.Text1 = strAry(j)
        Next

    End Sub
    ''' <summary>
    ''' Draws the same parts as タイプ1 but stacked: an optional gray heading frame iwidth wide, then
    ''' the white body frame copied below it with the same left edge and width.
    ''' </summary>
    Private Sub s_ExecPrintタイプ2(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer, ByVal iwidth As Integer, iLeft As Integer)
        Dim Gyoheight As Integer = 35
        Dim Left As Integer = iLeft
        Dim j As Integer
        Dim pdRec As c印刷_Cell
        Dim PrintCell As c印刷_Cell
        Dim strAry() As String
        strAry = StrList(0).見出し
        If Not (strAry Is Nothing) Then
            If strAry.Length <= 1 Then
                ReDim Preserve strAry(1)
            End If
            If InStr(strAry(1), vbCr) > 0 Then
                Gyoheight = 10

            End If

            '行の高さをかくほするためのcellの・・なんていうの？
            pdRec = New c印刷_Cell
            pdList.Add(pdRec)

            With pdRec

                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .Text1 = ""
                .NoFrame = False
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .top = RefTop
                .left = Left
                .height = (strAry.Length - 1) * Gyoheight + 10
                .width = iwidth
                .BackColor = mPrintBackColor_Gray
            End With
            RefTop = pdRec.top + pdRec.height

            PrintCell = pdRec.CellCopy(pdRec, pdList, en.印刷セル_コピー方向.左へコピー, 1)
            With PrintCell
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = strAry(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .top += 10
                .left += 1

                .height = Gyoheight
            End With

            For j = 2 To strAry.Length - 1
                '実際の見出し欄の内容を記述する領域
                PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下へコピー, 1)
                PrintCell.Text1 = strAry(j)
            Next
        Else
            ' With no heading, an empty cell at RefTop anchors the body frame that is copied below
            ' it.
            pdRec = New c印刷_Cell
            pdList.Add(pdRec)
            pdRec.top = RefTop
        End If
        strAry = StrList(0).本文


        If strAry.Length <= 1 Then
            ReDim Preserve strAry(1)
        End If

        pdRec = pdRec.CellCopy(pdRec, pdList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .height = (strAry.Length - 1) * Gyoheight + 10
            .width = iwidth
            .left = Left
            .NoFrame = False
            .BackColor = Drawing.Color.White
        End With
        RefTop = pdRec.top + pdRec.height


        PrintCell = pdRec.CellCopy(pdRec, pdList, en.印刷セル_コピー方向.左へコピー, 1)
        With PrintCell
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = strAry(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top += 5
            .height = Gyoheight
        End With

        For j = 2 To strAry.Length - 1

            PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            PrintCell.Text1 = strAry(j)
        Next

    End Sub


    ''' <summary>
    ''' Adds the header and page number to one page's cell list; on page 1 of print types 1 and 2,
    ''' the header moves down 350 and the fold guides are drawn. Unless iIsヘッダー印刷なし is set, it
    ''' prints the optional creation date from the print settings, then the user name, record
    ''' number, creation date and author at left 1300. The centred page number at top 2750 is always
    ''' added.
    ''' </summary>
    Private Sub s_PrintHeader(kd As cデータ_提供サービス計画書_基本情報_訪問看護, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), PageNo As Integer, 印刷種別 As Integer, i指示書番号 As Integer, iIsヘッダー印刷なし As Boolean)
        Dim pdRec As c印刷_Cell
        Dim tmpT As Integer
        If PageNo = 1 And (印刷種別 = 1 Or 印刷種別 = 2) Then
            tmpT = 350
            Print三つ折り線ガイド(printWidth, pdList)
        Else
            tmpT = 0
        End If

        Dim moName As String
        If iIsヘッダー印刷なし Then

        Else

            ' The creation-date cell appears only when the print setting holds a date.
            If FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) = False Then

                pdRec = New c印刷_Cell
                pdList.Add(pdRec)

                With pdRec
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False
                    If FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                        .Text1 = " 作成年月日　　　年　　月　　日"
                    Else
                        .Text1 = " 作成年月日　" & FCLib.fc.d日付関係.和暦YMD(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)
                    End If
                    .TextAlignH = en.印刷セル_テキスト印刷位置.Center
                    .width = 500
                    .left = 0
                    .top = tmpT
                    .height = 50
                End With
            End If

            pdRec = New c印刷_Cell
            pdList.Add(pdRec)

            With pdRec
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .left = 1300
                If PageNo = 1 And (印刷種別 = 1 Or 印刷種別 = 2) Then
                    .top = tmpT + 20
                Else
                    .top = 0
                End If
                .height = 30
                .width = 50
                .Text1 = "利用者:"
                ' The name comes from the user cache, passed through ConvertSecretString under the
                ' privacy print setting and given the 様 suffix.
                moName = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(Me.FK_利用者).simei, 0), "様", True)
                Dim upperName As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, pdRec, moName, 0, 0, 0, .left + 120, printWidth - (.left + 120))
            End With
            pdRec = pdRec.CellCopy(pdRec, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            With pdRec

                ' Example: plan 3, instruction 2, record 7 prints "No.  03 - 02 - 007".
                .Text1 = "No." & Space(2) & Format(kd.計画書番号, "0#") & Space(1) & "-" & Space(1) & Format(i指示書番号, "0#") & Space(1) & "-" & Space(1) & Format(Me.記録書Ⅱ番号, "0##")
            End With
            pdRec = pdRec.CellCopy(pdRec, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            If FCLib.mAdo.isNullDate(Me.作成日) = False Then
                pdRec.Text1 = "作成日:" & FCLib.fc.d日付関係.和暦YMD(Me.作成日, False)
            Else
                pdRec.Text1 = "作成日:"

            End If


            pdRec = pdRec.CellCopy(pdRec, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            pdRec.Text1 = "作成者:"
            Abstract提供サービス計画書_印刷_訪問看護.s_Print右上のヘッダー情報_作成者(pdRec, pdList, Me.作成者)
        End If
        ' This new cell serves only as the copy source; CellCopy adds its copy to pdList, and that
        ' copy becomes the page-number cell.
        pdRec = New c印刷_Cell
        pdRec = pdRec.CellCopy(pdRec, pdList, en.印刷セル_コピー方向.下へコピー, 1)
        With pdRec
            .top = 2750
            .left = 0
            .width = printWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .Text1 = CStr(PageNo)
            .NoFrame = True

        End With

    End Sub

    ''' <summary>
    ''' 実際にページを終了するかの問い合わせクエリとしてつかわれる
    ''' </summary>
    ''' <param name="Int1ページ目書き込み行"></param>
    ''' <param name="printDataList"></param>
    ''' <param name="RefTop"></param>
    ''' <param name="Page数">アクティブなプリントデータリストがどのページでデータ作成されている物かを知るため</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function f_ChangePage_複数行対応でない項目(ByRef Int1ページ目書き込み行 As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), ByRef RefTop As Integer, ByRef Page数 As Integer) As Boolean
        ' Breaks only when no rows remain, that is, after the caller has already added rows that
        ' overran the page. Example: 55 rows used on page 0 plus 5 reserved gives 60, leaving -1,
        ' so the page closes and the caller counts the 5 rows again on the new page. Returns True
        ' when it closed the page.
        If Me.Int書き込み可能行数(Page数) <= 0 Then
            RefTop = 200
            Int1ページ目書き込み行 = 0
            Page数 += 1
            PrintDataListOfList.Add(printDataList)
            ThisBlockPdList.Add(printDataList)


            printDataList = New List(Of c印刷_Cell)
            ' A borderless first cell anchors the new page's list for the cells copied after it.
            Dim startCell As New c印刷_Cell
            With startCell
                .NoFrame = True
            End With
            printDataList.Add(startCell)
            Return True

        Else
            Return False
        End If
    End Function


End Class
