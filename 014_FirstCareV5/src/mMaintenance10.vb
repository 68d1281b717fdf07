' Maintenance patches and helper types for the care database. One patch first backfills the
' standard-assessment display-mode setting. It then stamps each assessment row whose [レコード削除情報] is
' NULL with a business mode ("提供" or "支援"). For installations handling both modes, it walks the
' "支援" rows and demotes to "提供" those that cannot be tied to an own or delegated support office.
' Finally it clears and reloads each affected user's per-mode latest-assessment cache. A second
' patch grants the helper-assignment reference permission when licensed, and テーブル定義 reads column
' metadata and emits CREATE TABLE script.
Imports FcBackup
Imports FcBackup.MainteCode
Imports FCLib
Imports FirstCareV5.RiyoKeikaku
Imports Newtonsoft.Json

Partial Module mMaintenance


    ''' <summary>
    ''' Order matters: the bulk stamp at the start must run before the row walk, which only sees
    ''' rows already marked "支援", and the cache reload runs last so it reads the final modes.
    ''' Returns True on every path shown.
    ''' </summary>
    Public Function Patch_標準アセスメント_業務モード制御(adoObj As FCLib.cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean

        ' A NULL setting becomes '1', which the cache line below maps to True.
        adoObj.ExecCmd("UPDATE [M_初期値情報] SET [標準アセスメント_表示モード制御] = '1' WHERE [標準アセスメント_表示モード制御] is NULL")
        ' Keeps the cached setting in step with the stored row.
        adoObj.GetRs("SELECT [標準アセスメント_表示モード制御] FROM [M_初期値情報]")
        If Not adoObj.EOF Then
            mCashManager.m初期値情報.標準アセスメント_表示モード制御 = (adoObj.GetString("標準アセスメント_表示モード制御") = "1")
        End If

        ' Collects the keys of users whose per-mode cache is cleared, so the final reload touches
        ' only those users.
        Dim SameUpdateFile As New FCLib.cSqlString

        Dim jis As New List(Of cCashJigyosyo)

        ' Own offices for service codes 43, 46 and AF; an assessment whose support office matches
        ' any of them counts as the own office.
        For Each 事業所番号 In {Get自社情報.自己_PK_事業所_43, Get自社情報.自己_PK_事業所_46, Get自社情報.自己_PK_事業所_AF}
            jis.Add(mCashManager.Get_サービス事業所情報_PK_Key(事業所番号))
        Next

        ' Provision-only installations get "提供" everywhere, all others "支援"; the row walk below
        ' can then only downgrade.
        adoObj.ExecCmd(String.Format("UPDATE {0} SET [表示モード] = '{1}' WHERE [レコード削除情報] is NULL", FCLib.mAdo.TBL_ASESUMENTO, IIf(fc_.Isサービス提供のみ, "提供", "支援").ToString))

        ' Support-only installations without elderly-housing certification, and provision-only
        ' ones, keep the bulk value unchanged.
        If Not ((fc_.Is居宅介護支援のみ AndAlso Not FCLib.fc.Is高齢者住宅版_認証済み) OrElse fc_.Isサービス提供のみ) Then

            Dim 介支援あり As Boolean = False
            Dim 対象利用者No As String = ""
            Dim コピー済み介護支援 As String = ""

            ' Rows of one user come together, newest creation number first, so an author
            ' remembered from a newer row carries over to that user's older rows.
            For Each asesu In (New FCLib.SelectUpdate(FCLib.mAdo.TBL_ASESUMENTO, "[表示モード] = '支援' ORDER BY [FK_利用者] ASC, [作成番号] DESC", adoObj))
                Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(asesu.GetString(Field_モニタリング_FK_利用者))
                ' Rows whose user is not in the cache are skipped and stay "支援".
                If riyosya.PK_Key = "" Then Continue For
                If (fc_.Is居宅介護支援のみ AndAlso Not FCLib.fc.Is高齢者住宅版_認証済み) OrElse fc_.Isサービス提供のみ Then Continue For


                ' A new user starts with no remembered author.
                If 対象利用者No = "" OrElse 対象利用者No <> asesu.GetString(Field_モニタリング_FK_利用者) Then
                    コピー済み介護支援 = ""
                    対象利用者No = asesu.GetString(Field_モニタリング_FK_利用者)
                End If


                Dim Is表示モード As Boolean = False
                Dim IsTa As Boolean = False

                If (fc_.Is居宅介護支援のみ AndAlso Not FCLib.fc.Is高齢者住宅版_認証済み) Then
                    Is表示モード = True
                ElseIf fc_.Isサービス提供のみ Then
                Else
                    ' IsTa becomes True when the support office is an own office, or when a
                    ' regional support centre number is present and the office resolves under code
                    ' 46 or AF to one flagged as a delegate.
                    If Not (String.IsNullOrEmpty(asesu.GetString("支援事業所_番号"))) Then
                        If jis IsNot Nothing AndAlso jis.Any(Function(d) d.事業所番号 = asesu.GetString("支援事業所_番号")) Then

                            IsTa = True

                        Else

                            If Not String.IsNullOrEmpty(asesu.GetString("地域包括支援センター事業者番号")) Then
                                Dim TAAry = {"46", "AF"}
                                For Each 法別 In TAAry
                                    Dim jigyosyoNo As String = ""
                                    Dim keikakusyo2 As String = ""

                                    Dim 総合事業 As String = ""
                                    Dim 総合事業_年月 As String = ""

                                    ' jigyosyoNo comes back by reference; empty means no office
                                    ' was found under this code.
                                    Get_サービス事業所情報_JigyosyoNo(法別, asesu.GetString("支援事業所_番号"), jigyosyoNo, keikakusyo2, False, 総合事業, 総合事業_年月, True)
                                    If jigyosyoNo = "" Then Continue For
                                    Dim ji As cCashJigyosyo = Get_サービス事業所情報_PK_Key(jigyosyoNo)
                                    If ji.詳細_介護予防居宅介護支援_委託先 Then
                                        IsTa = True
                                        Exit For
                                    End If
                                Next
                            Else

                            End If

                        End If


                    End If

                    ' The author text is matched to staff by surname plus given name with spaces
                    ' stripped, e.g. "A B" matches Sei "A", Mei "B"; without a match the row is
                    ' demoted.
                    If Not (String.IsNullOrEmpty(asesu.GetString("作成者"))) Then
                        Dim ログイン_n = mCashManager.mSyokuinJoho.Where(Function(d) asesu.GetString("作成者").Replace(" ", "") = String.Format("{0}{1}", d.Sei.Replace(" ", ""), d.Mei.Replace(" ", ""))).FirstOrDefault()
                        If ログイン_n IsNot Nothing Then

                            ' The author must have service 43 in charge or be a delegated care
                            ' manager, otherwise the row is demoted.
                            If ("" <> ログイン_n.GetTantoService(43) OrElse ログイン_n.委託先_介護支援専門員) Then

                                If Not (String.IsNullOrEmpty(asesu.GetString("支援事業所_番号"))) Then
                                    ' Example: the newest row by author X at an own office keeps
                                    ' "支援" and records X; an older row by X at another office also
                                    ' keeps it; an older row by Y at another office becomes "提供".
                                    If IsTa Then
                                        Is表示モード = True
                                        コピー済み介護支援 = asesu.GetString("作成者")
                                    Else
                                        If コピー済み介護支援 = asesu.GetString("作成者") Then
                                            Is表示モード = True
                                        End If
                                    End If
                                Else
                                    '自所の可能性がある　作成者が同じ物は表示する
                                    Is表示モード = True

                                End If
                            End If

                        End If
                    Else
                        ' Without an author, IsTa is also set from the user's insurance history at
                        ' the creation date when the office number is empty and the history names
                        ' a code-43 office not marked as another office.
                        If String.IsNullOrEmpty(asesu.GetString("支援事業所_番号")) Then
                            Dim 介支援_履歴 = riyosya.GetHokensyoInf(asesu.GetDate(Field_モニタリング_作成年月日), True, "")
                            If ("" <> 介支援_履歴.SiteiJigyosyoNo43_Jno) Then
                                If Not 介支援_履歴.IsTajigyosyo Then
                                    IsTa = True
                                End If
                            End If
                        End If
                        If IsTa Then Is表示モード = True
                    End If
                End If
                ' Only rows left undecided are written back.
                If Not Is表示モード Then
                    asesu.SetString("表示モード", "提供")
                    asesu.Update()

                End If
            Next
        End If
        FCLib.mLock.UnLockDB(adoObj, "", Date.MinValue)

        ' Only users with a recorded latest simple assessment (number not 0, date set) have every
        ' per-mode date and number cleared and are queued for the reload below.
        For Each riyo In mRiyosya
            If riyo Is Nothing OrElse "" = riyo.PK_Key Then Continue For

            If riyo.A_簡易アセスメント_最新作成番号 <> 0 AndAlso riyo.A_簡易アセスメント_最新作成日 <> Nothing Then
                SameUpdateFile.Add(riyo.PK_Key, True, "'", ",", "")
                For Each item_en As Object In [Enum].GetValues(GetType([en].アセスメント_業務モード))
                    riyo.A_簡易アセスメント_最新作成日_モード別(item_en) = Nothing
                    riyo.A_簡易アセスメント_最新作成番号_モード別(item_en) = 0
                Next
            End If
        Next

        cCashRiyosya.LoadData_標準アセスメント_最新作成情報(adoObj, SameUpdateFile)
        Return True

    End Function

    ''' <summary>
    ''' Runs the permission patch through the locked maintenance runner under the given update-info
    ''' name.
    ''' </summary>
    Public Sub executePatch_ヘルパーアサイン_参照権限()
        execMaintenaceWithロックあり(AddressOf Patch_ヘルパーアサイン_参照権限セット, "データ更新情報_HA_参照権限", Nothing, Nothing)
    End Sub

    Public Function Patch_ヘルパーアサイン_参照権限セット(adoObj As FCLib.cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean
        ' Sets the flag on every K_管理情報 row only when licensed; returns True either way.
        If m認証.Isヘルパーアサイン認証 Then
            Dim sql As String = "update K_管理情報 set HA_参照権限 = '1'"
            adoObj.ExecCmd(sql)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Holder for one plan-base row: user identity, insurer numbers, planner, support-office
    ''' contact and per-method assessment update dates.
    ''' </summary>
    Private Class c計画書基準データ
        Public PK_計画_基準 As Integer
        Public FK_利用者 As String
        Public 計画書番号 As Integer
        Public 計画基準日 As Date
        Public 保険者番号 As String
        Public 被保険者番号 As String
        Public 利用者_氏名 As String
        Public 利用者_性別 As String
        Public 利用者_生年月日 As Date
        Public 利用者_住所 As String
        Public 計画作成者コード As String
        Public 計画作成者_職種 As String
        Public 支援事業所_番号 As String
        Public 支援事業所_住所 As String
        Public 支援事業所_電話番号 As String
        Public 支援事業所_FAX As String
        Public 有効アセスメント方式 As String
        Public アセスメント作成更新日 As Date
        Public MDSアセスメント作成更新日 As Date
        Public 全社協アセスメント作成更新日 As Date
        Public 標準アセスメント作成更新日 As Date
    End Class

    Private Class cRiyosyaKeySet
        Public PK_計画_基準 As Integer
        Public FK_利用者 As String
        Public 利用者_氏名 As String
        Public 計画基準日 As Date
        Public 計画書番号 As Integer
    End Class

    Private Class c家族図
        Public 更新キー As String
        Public 家族図 As String
        Public 文例名 As String
    End Class

    ''' <summary>
    ''' Column definitions of one table; built with adoObj they load at once, otherwise Load_テーブル定義
    ''' must run before Output_テーブル定義.
    ''' </summary>
    Private Class テーブル定義
        Public テーブル名 As String = ""
        Public レコード As New List(Of レコード定義)

        Public Overrides Function ToString() As String
            Return テーブル名
        End Function

        Public Sub New(テーブル名 As String, Optional ByRef adoObj As FCLib.cAdo = Nothing)
            Me.テーブル名 = テーブル名
            If adoObj Is Nothing Then Return
            Load_テーブル定義(adoObj)
        End Sub

        Public Sub Load_テーブル定義(ByRef adoObj As FCLib.cAdo)
            ' 定義取得用のSQL must alias the object as obj and return レコード名, 型, 桁数, NotNull and PK;
            ' quotes are doubled, so O'X becomes O''X.
            Dim strWhere As String = String.Format(" Where obj.name = '{0}'", テーブル名.Replace("'", "''"))
            Dim sql As String = 定義取得用のSQL & strWhere
            adoObj.GetRs(sql)
            Do While Not adoObj.EOF
                Dim rec As New レコード定義
                Dim size As Integer
                With rec
                    .レコード名 = adoObj.GetString("レコード名")
                    ' Any other type leaves 型 at its default varchar with 桁数 unset.
                    Select Case adoObj.GetString("型").ToLower
                        Case "varchar"
                            .型 = DB型.varchar
                            size = adoObj.GetInt("桁数")
                            ' A length of -1 is written as max, giving varchar(max).
                            If size = -1 Then
                                .桁数 = "max"
                            Else
                                .桁数 = size.ToString
                            End If
                        Case "int"
                            .型 = DB型.int
                        Case "datetime"
                            .型 = DB型.datetime
                        Case "uniqueidentifier"
                            .型 = DB型.uniqueidentifier
                    End Select
                    .NotNull制約 = adoObj.GetInt("NotNull") = 1
                    .PK = adoObj.GetInt("PK") = 1
                    adoObj.MoveNext()
                End With
                レコード.Add(rec)
            Loop
        End Sub

        ''' <summary>
        ''' Example: [a] varchar 10 NOT NULL and [b] int nullable give "CREATE TABLE [dbo].[T] (", "
        ''' [a] [varchar] (10) COLLATE Japanese_CI_AS NOT NULL ,", "    [b] [int] NULL", ") ON
        ''' [PRIMARY]", "GO"; only the last column lacks the comma.
        ''' </summary>
        Public Function Output_テーブル定義() As String
            Dim sql As String = String.Format("CREATE TABLE [dbo].[{0}] (", テーブル名) & vbCrLf
            Dim i As Integer
            For i = 0 To レコード.Count - 1
                With レコード(i)
                    Select Case .型
                        Case DB型.varchar
                            sql &= String.Format("    [{0}] [varchar] ({1}) COLLATE Japanese_CI_AS", .レコード名, .桁数)
                        Case DB型.int
                            sql &= String.Format("    [{0}] [int]", .レコード名)
                        Case DB型.datetime
                            sql &= String.Format("    [{0}] [datetime]", .レコード名)
                        Case DB型.uniqueidentifier
                            sql &= String.Format("    [{0}] [uniqueidentifier] Default(NewID())", .レコード名)
                    End Select
                    If .NotNull制約 Then
                        sql &= " NOT NULL"
                    Else
                        sql &= " NULL"
                    End If
                    If i = レコード.Count - 1 Then
                        sql &= vbCrLf
                    Else
                        sql &= " ," & vbCrLf
                    End If
                End With
            Next
            sql &= ") ON [PRIMARY]" & vbCrLf
            sql &= "GO" & vbCrLf
            Return sql
        End Function

        Public Class レコード定義
            Public 型 As DB型
            Public レコード名 As String
            Public 桁数 As String
            Public NotNull制約 As Boolean = False
            Public PK As Boolean = False

            Public Overrides Function ToString() As String
                Return レコード名 & " " & 型.ToString & " " & 桁数 & " " & IIf(NotNull制約, "NotNull", "").ToString & " " & IIf(PK, "PK", "").ToString
            End Function
        End Class

        Public Enum DB型 As Integer
            varchar = 0
            int = 1
            datetime = 2
            uniqueidentifier = 3
        End Enum
    End Class

End Module
