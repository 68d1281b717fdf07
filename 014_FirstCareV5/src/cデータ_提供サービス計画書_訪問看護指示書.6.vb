' Holds one home-nursing instruction record and drives its lifecycle: building its combo-box
' label, loading and saving its medication lines in a child table, assigning keys to new records,
' and cascading deletion to forms created under it. LoadData_Ado maps the stored 指示書区分 text to the
' _m指示書区分 enum, and SaveData_Ado maps it back before writing. SaveData_Ado saves the main row
' through the base class first, then the medication lines, then refreshes the user's management
' info. DeleteData removes the main row first, then calls s_UpdateDB, which hands the user key and
' instruction key to f_Delete関連帳票 through two private fields and runs it under a lock.
Imports FCLib
Imports FCLib.fc
Imports FcTmgProvider.fc業務日付_訪問看護
Partial Public Class cデータ_提供サービス計画書_訪問看護指示書
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降
    ''' <summary>
    ''' Key of the instruction. Medication rows and each related form table refer to it through
    ''' their FK_指示書基準 column, and Pk_key returns it.
    ''' </summary>
    Public PK_指示書基準 As Integer
    ''' <summary>
    ''' Links the instruction to its basic plan. GetCombodata matches it against PK_計画基準, and new
    ''' saves copy it from _pBase基本情報.
    ''' </summary>
    Public FK_計画基準 As Integer
    Public 利用者_氏名 As String
    Public 病状_中黒_治療状態 As String
    Public 主治医_病院名1 As String
    Public 主治医_病院名2 As String
    Public 主治医_医師名 As String
    Public 主治医住所_郵便番号 As String
    Public 主治医住所_都道府県 As String
    Public 主治医住所_市区町村 As String
    Public 主治医住所_その他 As String
    Public 主治医_TEL As String
    Public 主治医_FAX As String
    Public 寝たきり度 As String
    Public 認知障害の状況 As String
    Public ドレーン As Boolean
    Public 療養生活指導上の留意事項 As String
    Public 留意事項_リハビリ As String
    Public 留意事項_褥瘡の処置 As String
    Public 留意事項_医療機器 As String
    Public 留意事項_その他 As String
    Public 在宅患者点滴指示 As String
    Public 他のステーションへの指示 As String
    Public 他のステーションへの指示_ステーション名 As String
    Public 介護事業所への指示 As String
    Public 介護事業所への指示_事業所名 As String
    Public 精神_複数名訪問の必要性 As String
    Public 精神_複数名訪問理由_1 As Boolean
    Public 精神_複数名訪問理由_2 As Boolean
    Public 精神_複数名訪問理由_3 As Boolean
    Public 精神_複数名訪問理由_4 As Boolean
    Public 精神_複数名訪問理由_その他内容 As String
    ''' <summary>
    ''' Stored text form of the instruction kind. LoadData_Ado and SaveData_Ado keep it in step with
    ''' _m指示書区分. Text other than the three known values leaves the enum as it was.
    ''' </summary>
    Public 指示書区分 As String
    Private m印刷_現在の状況ブロック_見出し横幅 As Integer = 40
    Public 定期巡回_中黒_随時対応型訪問介護看護事業所宛で作成する As Boolean
    Private Int1ページ目書き込み行 As Integer = 0
    Private Int2ページ目以降行数 As Integer = 65
    Private m一行当たりの文字数_薬剤_薬剤名 As Integer = 10
    Private m一行当たりの文字数_薬剤_用量 As Integer = 6
    Private m一行当たりの文字数_薬剤_用法 As Integer = 6
    Private m一行当たりの文字数_薬剤_期間 As Integer = 7
    Private m一行当たりの文字数_薬剤_備考 As Integer = 7

    ''' <summary>
    ''' Label format is "No", the plan number padded to two digits by "0#", "-", the instruction
    ''' number, the period and a kind letter; the value is 更新キー. For plan 3, instruction 12, no
    ''' dates set and the special kind, the label is "No03-12 ( 指示期間未設定 )特".
    ''' </summary>
    Public Function GetCombodata(ByVal arrayデータ_基本情報() As cデータ_提供サービス計画書_基本情報_訪問看護, ByVal arrayデータ_指示書() As cデータ_提供サービス計画書_訪問看護指示書) As FCLib.cComboData Implements Iデータ_提供サービス計画_訪問看護指示書以降.GetCombodata

        Dim s_Combowork As String
        Dim int計画書番号 As Integer = 0
        Dim date最終更新日 As DateTime
        ' Takes the first basic-info entry whose PK_計画基準 equals this record's FK_計画基準.
        For Each mItem As cデータ_提供サービス計画書_基本情報_訪問看護 In arrayデータ_基本情報

            With mItem
                If FK_計画基準 = .PK_計画基準 Then
                    int計画書番号 = mItem.計画書番号
                    date最終更新日 = mItem.最終更新日
                    Exit For
                End If
            End With
        Next
        s_Combowork = "No"

        ' A plan number of 0 means no plan matched, or the matched plan has number 0. Either way
        ' an empty item is returned.
        If int計画書番号 = 0 Then
            Return New FCLib.cComboData("", "")

        End If

        Dim kikan As String = ""
        ' The instruction period is shown when either of its dates is set. When both are null, the
        ' drip period is used, and when the drip start is also null the label reads "未設定".
        If mAdo.isNullDate(指示書期間_開始) AndAlso mAdo.isNullDate(指示書期間_終了) Then
            If mAdo.isNullDate(点滴期間_開始) Then
                kikan = " ( 指示期間未設定 )"
            Else
                kikan = " (" & d日付関係.和暦簡略Dot表示YMD(点滴期間_開始) & "～" & d日付関係.和暦簡略Dot表示YMD(点滴期間_終了) & ")"
            End If
        Else
            kikan = " (" & d日付関係.和暦簡略Dot表示YMD(指示書期間_開始) & "～" & d日付関係.和暦簡略Dot表示YMD(指示書期間_終了) & ")"
        End If

        ' Kind letter: 精 for psychiatric, 特 for special. The normal kind gets 医 when 保険区分 is
        ' exactly "医療", otherwise 介.
        If My訪問看護指示期間.en訪問看護指示書区分.精神指示書 = _m指示書区分 Then
            kikan = kikan & "精"

        ElseIf My訪問看護指示期間.en訪問看護指示書区分.通常指示書 = _m指示書区分 Then
            If 保険区分 = "医療" Then
                kikan = kikan & "医"
            Else
                kikan = kikan & "介"
            End If
        ElseIf My訪問看護指示期間.en訪問看護指示書区分.特別指示書 = _m指示書区分 Then
            kikan = kikan & "特"
        End If
        Return New FCLib.cComboData(s_Combowork & Format(mAdo.Null2Int(int計画書番号), "0#") & "-" & Format(mAdo.Null2Int(指示書番号), "0#") & kikan, 更新キー)
    End Function

    Public ReadOnly Property Pk_key As Integer
        Get
            Return PK_指示書基準
        End Get
    End Property
    ''' <summary>
    ''' Used only on a new save, to copy the plan key and plan number. SaveData_Ado then clears it.
    ''' </summary>
    Public Property _pBase基本情報 As cデータ_提供サービス計画書_基本
    Public Property _m指示書区分 As My訪問看護指示期間.en訪問看護指示書区分
    ''' <summary>
    ''' Current medication lines. Only entries with _IsUpdate set are written by SaveData_Ado.
    ''' </summary>
    Public Property _pCls薬剤リスト As List(Of cデータ_提供サービス計画書_訪問看護指示書_薬剤)
    ''' <summary>
    ''' Lines removed by the user. SaveData_Ado deletes them by 更新キー.
    ''' </summary>
    Public Property _pClsDELETE_薬剤リスト As List(Of cデータ_提供サービス計画書_訪問看護指示書_薬剤)
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Binds the record to the instruction table with no item list.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_提供_訪問看護指示書")
    End Sub

    ''' <summary>
    ''' Each ModifyList call names a column of the table. Their effect is defined by cデータ_基本.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("PK_指示書基準")
        Me.ModifyList("FK_計画基準")
        Me.ModifyList("計画書番号")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者_氏名")
        Me.ModifyList("指示書期間_開始")
        Me.ModifyList("指示書期間_終了")
        Me.ModifyList("点滴期間_開始")
        Me.ModifyList("点滴期間_終了")
        Me.ModifyList("指示期間_看護")
        Me.ModifyList("指示期間_点滴")
        Me.ModifyList("主たる傷病名１")
        Me.ModifyList("主たる傷病名２")
        Me.ModifyList("主たる傷病名３")
        Me.ModifyList("主たる傷病名他")
        Me.ModifyList("指示書区分")
        Me.ModifyList("指示書番号")
        Me.ModifyList("酸素療法_値")
        Me.ModifyList("酸素療法_値_範囲終了")

    End Sub
    ''' <summary>
    ''' The base load runs first; if it fails, the kind enum is not touched.
    ''' </summary>
    Public Overrides Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean

        If Not MyBase.LoadData_Ado(adoObj) Then
            Return False
        End If
        Select Case Me.指示書区分
            Case "通常指示書"
                Me._m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.通常指示書
            Case "特別指示書"
                Me._m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.特別指示書
            Case "精神指示書"
                Me._m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.精神指示書
        End Select
        Return True
    End Function
    ''' <summary>
    ''' Replaces the list on every call with rows for this instruction and user, ordered by PK_薬剤.
    ''' Dose, usage, period and remarks pass through DecodeChar. Single quotes in the user key are
    ''' doubled before going into the condition.
    ''' </summary>
    Public Sub s_Load薬剤(Optional ByVal iadoobj As cAdo = Nothing)
        _pCls薬剤リスト = New List(Of cデータ_提供サービス計画書_訪問看護指示書_薬剤)
        Dim strWhere As String


        strWhere = String.Format("[FK_指示書基準]={0} and [FK_利用者]='{1}'", Me.PK_指示書基準, Replace(Me.FK_利用者, "'", "''"))
        For Each mAdo As cAdo In New FCLib.SelectAll("T_サービス計画_提供_訪問看護指示書_薬剤",
                                                        strWhere, "[PK_薬剤] asc", iadoobj)
            PropLog.Debugログ出力(mAdo.PreviousSqlText)
            Dim cls薬剤 As New cデータ_提供サービス計画書_訪問看護指示書_薬剤(mAdo.GetString("更新キー"),
                                                                mAdo.GetString("薬剤名"),
                                                                s文字関係.DecodeChar(mAdo.GetString("薬剤_用量"), True),
                                                                s文字関係.DecodeChar(mAdo.GetString("薬剤_用法"), True),
                                                                s文字関係.DecodeChar(mAdo.GetString("薬剤_期間"), True),
                                                                s文字関係.DecodeChar(mAdo.GetString("薬剤_備考"), True),
                                                                mAdo.GetInt("PK_薬剤"))
            ' Loaded lines start unflagged, so a later SaveData_Ado does not rewrite them unless
            ' they are edited.
            cls薬剤._IsUpdate = False
            _pCls薬剤リスト.Add(cls薬剤)
            PropLog.Debugログ出力(cls薬剤.ToString)
        Next

    End Sub
    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean

        ' Only a new record takes its plan key and plan number from _pBase基本情報. Clearing the
        ' property afterwards stops later saves from copying them again.
        If isNew Then
            If _pBase基本情報 IsNot Nothing Then
                Me.FK_計画基準 = _pBase基本情報.PK_計画基準
                Me.計画書番号 = _pBase基本情報.計画書番号
            End If
            _pBase基本情報 = Nothing
        End If
        Select Case Me._m指示書区分
            Case My訪問看護指示期間.en訪問看護指示書区分.通常指示書
                Me.指示書区分 = "通常指示書"
            Case My訪問看護指示期間.en訪問看護指示書区分.特別指示書
                Me.指示書区分 = "特別指示書"
            Case My訪問看護指示期間.en訪問看護指示書区分.精神指示書
                Me.指示書区分 = "精神指示書"
        End Select
        ' The user key and name come from the currently selected user, not from values already on
        ' the record.
        Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        Me.利用者_氏名 = mCashManager.Get利用者情報(Me.FK_利用者).simei
        ' The main row is written before any medication line. If it fails, no line is saved.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then
            Return False
        End If

        Dim strWhere As String = ""

        Dim int薬剤番号 As Integer

        Dim bln更新済み As Boolean
        Dim cls薬剤 As cデータ_提供サービス計画書_訪問看護指示書_薬剤
        ' New line keys continue from the highest PK_薬剤 across all of this user's medication rows,
        ' not only this instruction's. If that maximum comes back as Int32.MinValue, read as no
        ' rows, numbering starts at 1. If the maximum is 7, the first appended line gets 8 and the
        ' next 9.
        If _pCls薬剤リスト IsNot Nothing AndAlso 0 < _pCls薬剤リスト.Count Then

            int薬剤番号 = 0
            Dim s_sql As String = String.Format("Select Max([PK_薬剤]) As [最大薬剤番号] From [{0}] where [FK_利用者] = '{1}'",
                                               "T_サービス計画_提供_訪問看護指示書_薬剤",
                                               Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")
                                               )
            adoObj.GetRs(s_sql)
            If adoObj.EOF Then
            Else
                If Int32.MinValue = adoObj.GetInt("最大薬剤番号") Then
                    int薬剤番号 = 1
                Else
                    int薬剤番号 = adoObj.GetInt("最大薬剤番号") + 1
                End If

            End If
            bln更新済み = False
            For Each cls薬剤 In _pCls薬剤リスト
                bln更新済み = False
                ' A flagged line is first updated in place by its 更新キー. If no row matches, it is
                ' appended with the next key. The counter advances only on an append.
                If cls薬剤._IsUpdate Then
                    strWhere = String.Format("[更新キー] = '{0}' ", Replace(cls薬剤.更新キー, "'", "''"))
                    For Each adotmp As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護指示書_薬剤", strWhere, adoObj)
                        adotmp.SetString("薬剤名", cls薬剤.p薬剤名)
                        adotmp.SetString("薬剤_用量", cls薬剤.p用量)
                        adotmp.SetString("薬剤_用法", cls薬剤.p用法)
                        adotmp.SetString("薬剤_期間", cls薬剤.p期間)
                        adotmp.SetString("薬剤_備考", cls薬剤.p備考)
                        adotmp.Update()
                        bln更新済み = True
                        Exit For
                    Next

                    If Not bln更新済み Then
                        cls薬剤.PK_薬剤 = int薬剤番号
                        For Each adotmp As FCLib.cAdo In New FCLib.SelectAppend("T_サービス計画_提供_訪問看護指示書_薬剤", adoObj)
                            adotmp.Append()
                            adotmp.SetString("FK_利用者", Me.FK_利用者)
                            adotmp.SetInt("FK_指示書基準", Me.PK_指示書基準)
                            adotmp.SetString("薬剤名", cls薬剤.p薬剤名)
                            adotmp.SetString("薬剤_用量", cls薬剤.p用量)
                            adotmp.SetString("薬剤_用法", cls薬剤.p用法)
                            adotmp.SetString("薬剤_期間", cls薬剤.p期間)
                            adotmp.SetString("薬剤_備考", cls薬剤.p備考)
                            adotmp.SetString("更新キー", cls薬剤.更新キー)
                            adotmp.SetInt("PK_薬剤", cls薬剤.PK_薬剤)
                            adotmp.Update()
                            int薬剤番号 = int薬剤番号 + 1
                            Exit For
                        Next

                    End If
                End If
            Next

        End If
        ' Each removed line is deleted by its 更新キー, after the inserts and updates.
        If _pClsDELETE_薬剤リスト IsNot Nothing AndAlso 0 < _pClsDELETE_薬剤リスト.Count Then
            For Each cls薬剤 In _pClsDELETE_薬剤リスト
                strWhere = String.Format("[更新キー] = '{0}' ", Replace(cls薬剤.更新キー, "'", "''"))
                For Each adotmp As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護指示書_薬剤", strWhere, adoObj)
                    adotmp.Delete()
                    adotmp.Update()
                    Exit For
                Next
            Next
        End If
        ' Runs only after the main row and medication changes have gone through.
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True
    End Function
    ''' <summary>
    ''' Adds nothing to the base save beyond passing on its result.
    ''' </summary>
    Public Overrides Function SaveData(ByVal isNew As Boolean, Optional ByVal defaultTblName As String = "", Optional ByVal defaultUniqueKey As String = "") As Boolean
        If Not MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' For a new record, PK_指示書基準 is computed with an empty condition, so it spans the whole table.
    ''' 指示書番号 is computed within the user and plan when _pBase基本情報 is set; otherwise it also spans
    ''' the whole table.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        Dim strWhere As String = ""
        strWhere = String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"))
        't_サービス計画_提供_訪問看護指示書
        strWhere = ""
        If isNew Then
            Me.PK_指示書基準 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護指示書", "PK_指示書基準", True, strWhere)

            If Me._pBase基本情報 Is Nothing Then
            Else
                strWhere = String.Format("[FK_利用者] = '{0}' And [FK_計画基準] ='{1}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), Me._pBase基本情報.PK_計画基準)
            End If

            Me.指示書番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護指示書", "指示書番号", False, strWhere)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns without action for an empty user key or an instruction key of Int32.MinValue or 0.
    ''' </summary>
    Public Sub s_UpdateDB(ByVal iFK_利用者 As String, ByVal iPK_指示書基準 As Integer)

        If iFK_利用者 = "" OrElse Int32.MinValue = iPK_指示書基準 Then
            Return
        End If
        If iPK_指示書基準 = 0 Then
            Return
        End If
        With fc.AdoObj_Upd
            ' The keys are stored in fields because the callback passed to LockありのDB更新 receives
            ' only the cAdo object.
            mFK_利用者 = iFK_利用者
            mPK_指示書基準 = iPK_指示書基準
            .LockありのDB更新(AddressOf f_Delete関連帳票)
        End With

    End Sub
    ''' <summary>
    ''' Shared between s_UpdateDB and f_Delete関連帳票 and set right before the locked call.
    ''' </summary>
    Private mFK_利用者 As String
    Private mPK_指示書基準 As Integer
    Public Function f_Delete関連帳票(ByVal adoObj As cAdo) As Boolean

        Dim sqlstr As New cSqlString
        Try
            s_Load薬剤()
            If _pCls薬剤リスト IsNot Nothing AndAlso _pCls薬剤リスト.Count > 0 Then
                For Each mItem As cデータ_提供サービス計画書_訪問看護指示書_薬剤 In _pCls薬剤リスト
                    Dim strWhere As String = String.Format("[更新キー] = '{0}'", Replace(mItem.更新キー, "'", "''"))
                    For Each adoObj1 In New SelectUpdate("T_サービス計画_提供_訪問看護指示書_薬剤", strWhere, Nothing)
                        adoObj1.Delete()
                        adoObj1.Update()
                    Next
                Next
            End If
            Dim strWhere1 As String = String.Format("[FK_利用者] = '{0}' and [FK_指示書基準] = {1}", Replace(mFK_利用者, "'", "''"), mPK_指示書基準)

            For Each adoObj1 In New SelectUpdate("T_サービス計画_提供_訪問看護計画書", strWhere1, adoObj)
                ' Each parent key is collected in the same pass that deletes the parent, because
                ' the child condition is built from these keys after the parents are gone.
                sqlstr.Add(adoObj1.GetString("PK_計画書基準"), "'", ",", "")
                adoObj1.Delete()
                adoObj1.Update()
            Next
            If sqlstr.IsEmpty = False Then
                For Each adoObj1 In New SelectUpdate("T_サービス計画_提供_訪問看護計画書_問題点解決策", sqlstr.Text("FK_計画書基準", False, False), adoObj)
                    adoObj1.Delete()
                    adoObj1.Update()
                Next
            End If

            sqlstr = New cSqlString

            For Each adoObj1 In New SelectUpdate("T_サービス計画_提供_訪問看護記録書Ⅰ", strWhere1, adoObj)
                sqlstr.Add(adoObj1.GetString("PK_記録書Ⅰ基準"), "'", ",", "")
                adoObj1.Delete()
                adoObj1.Update()
            Next

            If sqlstr.IsEmpty = False Then
                For Each adoObj1 In New SelectUpdate("T_サービス計画_提供_訪問看護記録書Ⅰ_公費", sqlstr.Text("FK_記録書Ⅰ基準", False, False), adoObj)
                    adoObj1.Delete()
                    adoObj1.Update()
                Next
            End If
            sqlstr = New cSqlString
            For Each adoObj1 In New SelectUpdate("T_サービス計画_提供_訪問看護記録書Ⅱ", strWhere1, adoObj)
                ' Record II rows are linked to vitals through FK_バイタル, matched against the vitals'
                ' 訪問看護記録書Ⅱキー.
                sqlstr.Add(adoObj1.GetString("FK_バイタル"), "'", ",", "")
                adoObj1.Delete()
                adoObj1.Update()
            Next
            If sqlstr.IsEmpty = False Then
                For Each adoObj1 In New SelectUpdate("T_日常業務_バイタル", sqlstr.Text("訪問看護記録書Ⅱキー", False, False), adoObj)
                    adoObj1.Delete()
                    adoObj1.Update()
                Next
            End If

            For Each adoObj1 In New SelectUpdate("T_サービス計画_提供_訪問看護報告書", strWhere1, adoObj)
                adoObj1.Delete()
                adoObj1.Update()
            Next

            For Each adoObj1 In New SelectUpdate("T_サービス計画_提供_訪問看護情報提供書", strWhere1, adoObj)
                adoObj1.Delete()
                adoObj1.Update()
            Next


            Return True
        Catch ex As Exception
            MsgBox("削除した訪問看護指示書に対して作成された帳票の削除に失敗しました")
            If FCLib.fc._IsDebug() Then
                Stop
            End If
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The main row is deleted first. If that fails, nothing related is removed.
    ''' </summary>
    Public Overrides Function DeleteData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultUniqueKey As String = "") As Boolean
        If Not MyBase.DeleteData(defaultTblName, defaultUniqueKey) Then
            Return False
        End If
        s_UpdateDB(Me.FK_利用者, Me.PK_指示書基準)
        Return True
    End Function
    ''' <summary>
    ''' Refreshes the user's management info only after the base delete has succeeded.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then
            Return False
        End If
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True
    End Function
End Class
