' Moves the billing choices for out-of-insurance services between the screen's combo boxes and
' mData, keeping an old set and a _201910 set. InvokeScreen2Data reads each service type's combos
' through makeSave付帯サービス情報, which turns them into one tab-separated line per combo. It then stores
' that text in the mData field chosen by the service code. set付帯サービス情報 does the reverse: it splits
' the stored text and lets setComboSub select the matching category and service items.
' mIsIgnoreComboEvent stays True while combos are filled in code, so the click handlers neither
' mark the screen updated nor rebuild lists.
Imports FirstCareV5.FcExtensions
Imports FCLib

Partial Public Class c登録_初期値情報画面
    Inherits c画面_基本


    ''' <summary>
    ''' 画面からデータに反映する
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' The base class copies its own fields first; a False result stops here, so none of this
        ' screen's values reach mData.
        Dim ret As Boolean = MyBase.InvokeScreen2Data
        If ret = False Then Return ret

        Dim 位置 As Integer
        ' Each position in mサービス種類List indexes the matching entry of every combo list, so those
        ' lists must be at least as long as mサービス種類List. The 居宅 and 予防 sides of a position are
        ' handled independently, and either may be absent.
        For 位置 = 0 To mサービス種類List.Length - 1
            ' A Nothing category list means the service type has no 居宅 row on screen, and its
            ' mData fields keep their earlier values.
            If mCmb全サービス種類_分類_居宅List(位置) IsNot Nothing Then
                ' The old list is encoded against the old out-of-insurance lookup (True) and the
                ' _201910 list against the newer one (default False); the two sets use different
                ' codes and must not be crossed.
                Dim save付帯サービス情報 As String = makeSave付帯サービス情報(mCmb全サービス種類_サービス種類_居宅List(位置), True)
                Dim save付帯サービス情報_201910 As String = makeSave付帯サービス情報(mCmb全サービス種類_サービス種類_居宅List_201910(位置))

                ' Several field groups are picked by position rather than by code alone; the Case
                ' "73", "77" branch below tells apart rows that carry the same code.
                Select Case mサービス種類List(位置)
                    Case "11" : mData.介護_11_課金情報 = save付帯サービス情報 : mData.介護_11_課金情報_201910 = save付帯サービス情報_201910
                    Case "A1" : mData.介護_A1_課金情報 = save付帯サービス情報 : mData.介護_A1_課金情報_201910 = save付帯サービス情報_201910
                    Case "A2" : mData.介護_A2_課金情報 = save付帯サービス情報 : mData.介護_A2_課金情報_201910 = save付帯サービス情報_201910
                    Case "A3" : mData.介護_A3_課金情報 = save付帯サービス情報 : mData.介護_A3_課金情報_201910 = save付帯サービス情報_201910
                    Case "A4" : mData.介護_A4_課金情報 = save付帯サービス情報 : mData.介護_A4_課金情報_201910 = save付帯サービス情報_201910
                    Case "12" : mData.入浴_12_課金情報 = save付帯サービス情報 : mData.入浴_12_課金情報_201910 = save付帯サービス情報_201910
                    Case "13" : mData.看護_13_課金情報 = save付帯サービス情報 : mData.看護_13_課金情報_201910 = save付帯サービス情報_201910
                    Case "14" : mData.訪問_14_課金情報 = save付帯サービス情報 : mData.訪問_14_課金情報_201910 = save付帯サービス情報_201910
                    Case "15" : mData.通所_課金情報 = save付帯サービス情報 : mData.通所_課金情報_201910 = save付帯サービス情報_201910
                    Case "A5" : mData.通所_A5_課金情報 = save付帯サービス情報 : mData.通所_A5_課金情報_201910 = save付帯サービス情報_201910
                    Case "A6" : mData.通所_A6_課金情報 = save付帯サービス情報 : mData.通所_A6_課金情報_201910 = save付帯サービス情報_201910
                    Case "A7" : mData.通所_A7_課金情報 = save付帯サービス情報 : mData.通所_A7_課金情報_201910 = save付帯サービス情報_201910
                    Case "A8" : mData.通所_A8_課金情報 = save付帯サービス情報 : mData.通所_A8_課金情報_201910 = save付帯サービス情報_201910
                    Case "16" : mData.通所_16_課金情報 = save付帯サービス情報 : mData.通所_16_課金情報_201910 = save付帯サービス情報_201910
                    Case "17" : mData.用具_17_課金情報 = save付帯サービス情報 : mData.用具_17_課金情報_201910 = save付帯サービス情報_201910
                    Case "71" : mData.地域_71_課金情報 = save付帯サービス情報 : mData.地域_71_課金情報_201910 = save付帯サービス情報_201910
                    Case "72" : mData.通所_72_課金情報 = save付帯サービス情報 : mData.通所_72_課金情報_201910 = save付帯サービス情報_201910
                    Case "31" : mData.療養_31_課金情報 = save付帯サービス情報 : mData.療養_31_課金情報_201910 = save付帯サービス情報_201910

                    Case "73", "77"
                        ' Positions are counted from the end of the list, matching the save arrays
                        ' in set付帯サービス情報, where 通い sits just before 訪問 and 訪問 just before 短期利用.
                        ' Example without authorization and 24 entries: 訪問 is at 22, 通い at 21, and
                        ' any other row with these codes goes to 地域_73_課金情報.
                        Dim 看護位置1ずつずれている As Integer = mサービス種類List.Length - 1 - 1
                        Dim 通い位置1ずつずれている As Integer = 看護位置1ずつずれている - 1
                        Dim 看護 As Integer = mサービス種類List.Length - 1
                        ' With authorization, one extra entry (地域_77 看護) is appended at the end,
                        ' so both offsets move back by one. Example with 25 entries: 看護 is at 24,
                        ' 訪問 at 22 and 通い at 21.
                        If Is複合型サービス版_認証済み Then
                            看護位置1ずつずれている -= 1
                            通い位置1ずつずれている -= 1
                        End If
                        If 位置 = 看護位置1ずつずれている Then
                            mData.地域_73_課金情報_訪問 = save付帯サービス情報
                            mData.地域_73_課金情報_訪問_201910 = save付帯サービス情報_201910
                        ElseIf 位置 = 通い位置1ずつずれている Then
                            mData.地域_73_課金情報_通い = save付帯サービス情報
                            mData.地域_73_課金情報_通い_201910 = save付帯サービス情報_201910
                        Else
                            ' The last position is the 77 看護 row only when authorized; every other
                            ' 73/77 row that matched neither offset falls back to the plain 地域_73
                            ' fields.
                            If Is複合型サービス版_認証済み Then
                                If 位置 = 看護 Then
                                    mData.地域_77_課金情報_看護 = save付帯サービス情報
                                    mData.地域_77_課金情報_看護_201910 = save付帯サービス情報_201910
                                Else
                                    mData.地域_73_課金情報 = save付帯サービス情報
                                    mData.地域_73_課金情報_201910 = save付帯サービス情報_201910
                                End If
                            Else
                                mData.地域_73_課金情報 = save付帯サービス情報
                                mData.地域_73_課金情報_201910 = save付帯サービス情報_201910
                            End If
                        End If

                    ' Both short-stay codes write to the same pair of fields, so if both appeared
                    ' in the list, the later position would overwrite the earlier one.
                    Case "68", "79" : mData.地域_73_課金情報_短期利用 = save付帯サービス情報 : mData.地域_73_課金情報_短期利用_201910 = save付帯サービス情報_201910
                    Case "76" : mData.地域_76_課金情報 = save付帯サービス情報 : mData.地域_76_課金情報_201910 = save付帯サービス情報_201910
                    Case "78" : mData.通所_78_課金情報 = save付帯サービス情報 : mData.通所_78_課金情報_201910 = save付帯サービス情報_201910
                End Select

            End If

            ' The 予防 side maps the 居宅 codes onto the 6x/7x field groups; a code with no case here
            ' is dropped even if its combos exist.
            If mCmb全サービス種類_分類_予防List(位置) IsNot Nothing Then
                Dim save付帯サービス情報 As String = makeSave付帯サービス情報(mCmb全サービス種類_サービス種類_予防List(位置), True)
                Dim save付帯サービス情報_201910 As String = makeSave付帯サービス情報(mCmb全サービス種類_サービス種類_予防List_201910(位置))

                Select Case mサービス種類List(位置)
                    Case "11" : mData.介護_61_課金情報 = save付帯サービス情報 : mData.介護_61_課金情報_201910 = save付帯サービス情報_201910
                    Case "12" : mData.入浴_62_課金情報 = save付帯サービス情報 : mData.入浴_62_課金情報_201910 = save付帯サービス情報_201910
                    Case "13" : mData.看護_63_課金情報 = save付帯サービス情報 : mData.看護_63_課金情報_201910 = save付帯サービス情報_201910
                    Case "14" : mData.訪問_64_課金情報 = save付帯サービス情報 : mData.訪問_64_課金情報_201910 = save付帯サービス情報_201910
                    Case "15" : mData.通所_65_課金情報 = save付帯サービス情報 : mData.通所_65_課金情報_201910 = save付帯サービス情報_201910
                    Case "16" : mData.通所_66_課金情報 = save付帯サービス情報 : mData.通所_66_課金情報_201910 = save付帯サービス情報_201910
                    Case "17" : mData.用具_67_課金情報 = save付帯サービス情報 : mData.用具_67_課金情報_201910 = save付帯サービス情報_201910
                    Case "72" : mData.通所_74_課金情報 = save付帯サービス情報 : mData.通所_74_課金情報_201910 = save付帯サービス情報_201910
                    Case "31" : mData.療養_34_課金情報 = save付帯サービス情報 : mData.療養_34_課金情報_201910 = save付帯サービス情報_201910
                    Case "73"
                        ' Positions here are fixed at Length-2 for 訪問 and Length-3 for 通い, with no
                        ' shift for the authorized layout.
                        If 位置 = mサービス種類List.Length - 1 - 1 Then
                            mData.地域_75_課金情報_訪問 = save付帯サービス情報 : mData.地域_75_課金情報_訪問_201910 = save付帯サービス情報_201910
                        ElseIf 位置 = mサービス種類List.Length - 1 - 1 - 1 Then
                            mData.地域_75_課金情報_通い = save付帯サービス情報 : mData.地域_75_課金情報_通い_201910 = save付帯サービス情報_201910
                        Else
                            mData.地域_75_課金情報 = save付帯サービス情報 : mData.地域_75_課金情報_201910 = save付帯サービス情報_201910
                        End If
                    Case "68" : mData.地域_75_課金情報_短期利用 = save付帯サービス情報 : mData.地域_75_課金情報_短期利用_201910 = save付帯サービス情報_201910
                End Select
            End If
        Next

        ' A resulting zero is replaced by 30, which becomes the stored count of care-progress
        ' records to load.
        mData.介護経過記録読込み件数 = クライアントForm.num介護経過読込み件数.TextBox1.Text.ToInt
        If 0 = mData.介護経過記録読込み件数 Then mData.介護経過記録読込み件数 = 30

        ' The A4 landscape and portrait print offsets are stored exactly as ToInt returns them,
        ' with no range check.
        mData.印刷_A4よこ_左位置 = クライアントForm.numA4よこ_左位置.TextBox1.Text.ToInt
        mData.印刷_A4よこ_上位置 = クライアントForm.numA4よこ_上位置.TextBox1.Text.ToInt
        mData.印刷_A4たて_左位置 = クライアントForm.numA4たて_左位置.TextBox1.Text.ToInt
        mData.印刷_A4たて_上位置 = クライアントForm.numA4たて_上位置.TextBox1.Text.ToInt

        ' Hands mData to the shared display-setting routine after every other field in this method
        ' has been filled.
        s_screen2Data_表示有無_通所日付別設定(mData)
        Return ret
    End Function

    ''' <summary>
    ''' Each combo adds exactly one line ending in vbCr, either 分類 &amp; vbTab &amp; 課金コード or a bare
    ''' vbTab, so a combo's index equals its line number. Example with three combos where only the
    ''' second has a selection: vbTab vbCr, then X vbTab Y vbCr, then vbTab vbCr, where X and Y are
    ''' that item's 分類 and 課金コード. set付帯サービス情報 splits this text back on vbCr, and setComboSub reads
    ''' the part after the tab.
    ''' </summary>
    Private Function makeSave付帯サービス情報(comboList() As System.Windows.Forms.ComboBox, Optional ByVal Is旧保険外 As Boolean = False) As String
        Dim ret As String = ""
        For i As Integer = 0 To comboList.Length - 1
            If comboList(i) IsNot Nothing AndAlso
                comboList(i).SelectedItem IsNot Nothing Then
                ' The selected item's 内部キー is the lookup key, and Is旧保険外 picks the old or _201910
                ' cache, the same switch setComboSub uses when reading the code back.
                Dim 保険外 As cデータ_登録_保険外サービスBase = Nothing
                If Is旧保険外 Then
                    保険外 = mCashManager.Get保険外サービス情報(DirectCast(comboList(i).SelectedItem, cComboData).内部キー)
                Else
                    保険外 = mCashManager.Get保険外サービス情報_201910(DirectCast(comboList(i).SelectedItem, cComboData).内部キー)
                End If

                ' An entry with an empty 課金コード is written as a blank line, so it reloads as no
                ' selection.
                If "" <> 保険外.課金コード Then
                    ret &= 保険外.分類 & vbTab & 保険外.課金コード & vbCr
                Else
                    ret &= vbTab & vbCr
                End If

            Else
                ' A missing combo or an empty selection still emits a blank line, which keeps
                ' every later combo on its own line number.
                ret &= vbTab & vbCr
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' データの保存
    ''' </summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        ' The base save runs first; on False, nothing below runs, including the tax maintenance
        ' and the restart.
        Dim ret As Boolean = MyBase.InvokeSaveData(isNew)
        If ret = False Then Return ret

        ' An empty earlier value counts as 切り捨て. From empty, only a new rule other than 切り捨て
        ' triggers maintenance; from a non-empty value, any change does. Example: "" to 切り捨て skips
        ' it, "" to any other rule runs it, and an unchanged non-empty rule skips it.
        If (m消費税_端数処理_変更前 = "" AndAlso mData.消費税_端数処理 <> "切り捨て") OrElse
            Not (m消費税_端数処理_変更前 = "" OrElse
            m消費税_端数処理_変更前 = mData.消費税_端数処理) Then
            MsgBox("消費税計算のルールが変更されたため、保険外情報の金額（税込み）をメンテナンスします。")
            ' The two mMaintenance patches recalculate tax-included amounts for the _201910
            ' out-of-insurance and 居住 service data; they run between two blocking message boxes.
            mMaintenance.Patch_消費税_税込み金額再計算_保険外サービス201910()
            mMaintenance.Patch_消費税_税込み金額再計算_居住サービス201910()
            MsgBox("メンテナンスが完了しました。")
        End If

        ' The FCP link list is saved only when it was editable on this screen.
        If mFCP連携Editable Then
            クライアントForm.ucFCP連携.SaveList()
        End If

        ' These two check boxes are written to PropIni, not to mData.
        PropIni.Is保存確認メッセージなし = クライアントForm.chk保存確認.Checked
        PropIni.Isタブボタンのデフォルト移動先は一覧表示 = クライアントForm.chk機能ボタンクリック時に一覧表示画面を表示.Checked

        ''★★★ 再起動
        クライアントForm_Myプログラム開始()
        ' Returns the base save result; nothing after the base call changes it.
        Return ret
    End Function

#Region "画面表示フォーマット"
#Region "付帯サービス情報"

    ''' <summary>
    ''' データのセット
    ''' </summary>
    Private Sub set付帯サービス情報()

        ' Fills every billing combo from mData one service-type position at a time, for both the
        ' old and the _201910 set, each split into 居宅 and 予防.
        With クライアントForm

            ' Suppresses the click handlers while selections are made in code, so loading neither
            ' marks the screen updated nor rebuilds lists by itself; the flag is reset to False at
            ' the end.
            mIsIgnoreComboEvent = True

            ' These work arrays, with bounds 0 to 5, hold the six combos of the current position
            ' and are refilled on each pass below; each inner combo list needs at least six
            ' entries.
            Dim c1_全サービス種類_分類_居宅(5) As System.Windows.Forms.ComboBox,
                c2_全サービス種類_分類_予防(5) As System.Windows.Forms.ComboBox,
                c3_全サービス種類_サービス種類_居宅(5) As System.Windows.Forms.ComboBox,
                c4_全サービス種類_サービス種類_予防(5) As System.Windows.Forms.ComboBox,
                c1_全サービス種類_分類_居宅_201910(5) As System.Windows.Forms.ComboBox,
                c2_全サービス種類_分類_予防_201910(5) As System.Windows.Forms.ComboBox,
                c3_全サービス種類_サービス種類_居宅_201910(5) As System.Windows.Forms.ComboBox,
                c4_全サービス種類_サービス種類_予防_201910(5) As System.Windows.Forms.ComboBox

            ' Index order must match mサービス種類List: the entry at a position is the stored text for
            ' that position's service type. It mirrors the Select Case in InvokeScreen2Data, with
            ' the 73 group last as base, 通い, 訪問 and 短期利用.
            Dim save全サービス種類_分類_居宅() As String = {mData.介護_11_課金情報,
                                                    mData.介護_A1_課金情報,
                                                    mData.介護_A2_課金情報,
                                                    mData.介護_A3_課金情報,
                                                    mData.介護_A4_課金情報,
                                                    mData.入浴_12_課金情報,
                                                    mData.看護_13_課金情報,
                                                    mData.訪問_14_課金情報,
                                                    mData.通所_課金情報,
                                                    mData.通所_A5_課金情報,
                                                    mData.通所_A6_課金情報,
                                                    mData.通所_A7_課金情報,
                                                    mData.通所_A8_課金情報,
                                                    mData.通所_16_課金情報,
                                                    mData.用具_17_課金情報,
                                                    mData.地域_71_課金情報,
                                                    mData.通所_72_課金情報,
                                                    mData.療養_31_課金情報,
                                                    mData.地域_76_課金情報,
                                                    mData.通所_78_課金情報,
                                                    mData.地域_73_課金情報,
                                                    mData.地域_73_課金情報_通い,
                                                    mData.地域_73_課金情報_訪問,
                                                    mData.地域_73_課金情報_短期利用
                                                   }

            Dim save全サービス種類_分類_居宅_201910() As String = {mData.介護_11_課金情報_201910,
                                                    mData.介護_A1_課金情報_201910,
                                                    mData.介護_A2_課金情報_201910,
                                                    mData.介護_A3_課金情報_201910,
                                                    mData.介護_A4_課金情報_201910,
                                                    mData.入浴_12_課金情報_201910,
                                                    mData.看護_13_課金情報_201910,
                                                    mData.訪問_14_課金情報_201910,
                                                    mData.通所_課金情報_201910,
                                                    mData.通所_A5_課金情報_201910,
                                                    mData.通所_A6_課金情報_201910,
                                                    mData.通所_A7_課金情報_201910,
                                                    mData.通所_A8_課金情報_201910,
                                                    mData.通所_16_課金情報_201910,
                                                    mData.用具_17_課金情報_201910,
                                                    mData.地域_71_課金情報_201910,
                                                    mData.通所_72_課金情報_201910,
                                                    mData.療養_31_課金情報_201910,
                                                    mData.地域_76_課金情報_201910,
                                                    mData.通所_78_課金情報_201910,
                                                    mData.地域_73_課金情報_201910,
                                                    mData.地域_73_課金情報_通い_201910,
                                                    mData.地域_73_課金情報_訪問_201910,
                                                    mData.地域_73_課金情報_短期利用_201910
                                                   }

            ' The authorized layout adds one more position at the end for 地域_77 看護, which is why
            ' InvokeScreen2Data shifts its 73 offsets by one in that case.
            If Is複合型サービス版_認証済み Then
                ReDim Preserve save全サービス種類_分類_居宅(save全サービス種類_分類_居宅.Length)
                save全サービス種類_分類_居宅(save全サービス種類_分類_居宅.Length - 1) = mData.地域_77_課金情報_看護
                ReDim Preserve save全サービス種類_分類_居宅_201910(save全サービス種類_分類_居宅_201910.Length)
                save全サービス種類_分類_居宅_201910(save全サービス種類_分類_居宅_201910.Length - 1) = mData.地域_77_課金情報_看護_201910
            End If

            ' "$$$" marks positions whose service type has no 予防 counterpart; the loop below skips
            ' them and leaves those 予防 combos untouched.
            Dim save全サービス種類_分類_予防() As String = {"$$$",
                                                    "$$$",
                                                    "$$$",
                                                    "$$$",
                                                    "$$$",
                                                    mData.入浴_62_課金情報,
                                                    mData.看護_63_課金情報,
                                                    mData.訪問_64_課金情報,
                                                    "$$$",
                                                    "$$$",
                                                    "$$$",
                                                    "$$$",
                                                    "$$$",
                                                    mData.通所_66_課金情報,
                                                    mData.用具_67_課金情報,
                                                    "$$$",
                                                    mData.通所_74_課金情報,
                                                    mData.療養_34_課金情報,
                                                    "$$$",
                                                    "$$$",
                                                    mData.地域_75_課金情報,
                                                    mData.地域_75_課金情報_通い,
                                                    mData.地域_75_課金情報_訪問,
                                                    mData.地域_75_課金情報_短期利用
                                                   }

            Dim save全サービス種類_分類_予防_201910() As String = {"$$$",
                                                    "$$$",
                                                    "$$$",
                                                    "$$$",
                                                    "$$$",
                                                    mData.入浴_62_課金情報_201910,
                                                    mData.看護_63_課金情報_201910,
                                                    mData.訪問_64_課金情報_201910,
                                                    "$$$",
                                                    "$$$",
                                                    "$$$",
                                                    "$$$",
                                                    "$$$",
                                                    mData.通所_66_課金情報_201910,
                                                    mData.用具_67_課金情報_201910,
                                                    "$$$",
                                                    mData.通所_74_課金情報_201910,
                                                    mData.療養_34_課金情報_201910,
                                                    "$$$",
                                                    "$$$",
                                                    mData.地域_75_課金情報_201910,
                                                    mData.地域_75_課金情報_通い_201910,
                                                    mData.地域_75_課金情報_訪問_201910,
                                                    mData.地域_75_課金情報_短期利用_201910
                                                   }

            If Is複合型サービス版_認証済み Then
                ' The extra 77 看護 position has no 予防 data, so the 予防 arrays grow by one "$$$" to
                ' stay as long as the 居宅 arrays.
                ReDim Preserve save全サービス種類_分類_予防(save全サービス種類_分類_予防.Length)
                save全サービス種類_分類_予防(save全サービス種類_分類_予防.Length - 1) = "$$$"
                ReDim Preserve save全サービス種類_分類_予防_201910(save全サービス種類_分類_予防_201910.Length)
                save全サービス種類_分類_予防_201910(save全サービス種類_分類_予防_201910.Length - 1) = "$$$"
            End If


            ' The save arrays are indexed by 位置, so mサービス種類List must not be longer than them.
            For 位置 As Integer = 0 To mサービス種類List.Length - 1
                Dim 種類 As String = mサービス種類List(位置)

                ' Gathers this position's six combos from each list so the stored lines can be
                ' applied by index.
                For 位置1 As Integer = 0 To c3_全サービス種類_サービス種類_居宅.Length - 1
                    c1_全サービス種類_分類_居宅(位置1) = mCmb全サービス種類_分類_居宅List(位置)(位置1)
                    c2_全サービス種類_分類_予防(位置1) = mCmb全サービス種類_分類_予防List(位置)(位置1)

                    c3_全サービス種類_サービス種類_居宅(位置1) = mCmb全サービス種類_サービス種類_居宅List(位置)(位置1)
                    c4_全サービス種類_サービス種類_予防(位置1) = mCmb全サービス種類_サービス種類_予防List(位置)(位置1)


                    c1_全サービス種類_分類_居宅_201910(位置1) = mCmb全サービス種類_分類_居宅List_201910(位置)(位置1)
                    c2_全サービス種類_分類_予防_201910(位置1) = mCmb全サービス種類_分類_予防List_201910(位置)(位置1)

                    c3_全サービス種類_サービス種類_居宅_201910(位置1) = mCmb全サービス種類_サービス種類_居宅List_201910(位置)(位置1)
                    c4_全サービス種類_サービス種類_予防_201910(位置1) = mCmb全サービス種類_サービス種類_予防List_201910(位置)(位置1)
                Next

                ''★ 旧版 分類_居宅
                Dim str全サービス種類_分類_居宅() As String = Split(Replace(save全サービス種類_分類_居宅(位置), "&r_", vbCr), vbCr)
                str全サービス種類_分類_居宅 = fc.s文字関係.RedimPreserve(str全サービス種類_分類_居宅, 5)
                ' Stored text may use "&r_" in place of vbCr, so both separators are accepted. The
                ' trailing vbCr from makeSave付帯サービス情報 leaves an empty last piece after Split. Each
                ' line goes to the combo pair at the same index, and True makes setComboSub look
                ' codes up in the old cache.
                For 位置1 As Integer = 0 To str全サービス種類_分類_居宅.Length - 1
                    setComboSub(str全サービス種類_分類_居宅(位置1), c1_全サービス種類_分類_居宅(位置1), c3_全サービス種類_サービス種類_居宅(位置1), True)
                Next

                ''★ 旧版 分類_予防
                If "$$$" <> save全サービス種類_分類_予防(位置) Then
                    ' Uses the same decoding as the 居宅 side and is reached only for positions with
                    ' real 予防 data.
                    Dim str全サービス種類_分類_予防() As String = Split(Replace(save全サービス種類_分類_予防(位置), "&r_", vbCr), vbCr)
                    str全サービス種類_分類_予防 = fc.s文字関係.RedimPreserve(str全サービス種類_分類_予防, 5)
                    For 位置1 As Integer = 0 To str全サービス種類_分類_予防.Length - 1
                        setComboSub(str全サービス種類_分類_予防(位置1), c2_全サービス種類_分類_予防(位置1), c4_全サービス種類_サービス種類_予防(位置1), True)
                    Next
                End If


                ''★ 2019.10
                ' Ver6.12.4 課金情報（旧）と課金情報（新）でコードが異なるため、それぞれに設定する必要がある。
                '           課金情報（旧）の「マスターから取得した群不明」というコードを利用して、課金情報（新）に設定してしまったため、データ不整合になっていた
                '               課金情報に「保険外サービス」を設定するときは、PickUpDialogで設定する

                ''★ 2019.10.新 分類_居宅
                Dim str全サービス種類_分類_居宅_201910() As String = Split(Replace(save全サービス種類_分類_居宅_201910(位置), "&r_", vbCr), vbCr)
                str全サービス種類_分類_居宅_201910 = fc.s文字関係.RedimPreserve(str全サービス種類_分類_居宅_201910, 5)
                For 位置1 As Integer = 0 To str全サービス種類_分類_居宅_201910.Length - 1
                    ' The _201910 text is applied with False, so its codes are resolved in the
                    ' _201910 cache and never in the old one, because the two sets hold different
                    ' codes.
                    setComboSub(str全サービス種類_分類_居宅_201910(位置1), c1_全サービス種類_分類_居宅_201910(位置1), c3_全サービス種類_サービス種類_居宅_201910(位置1), False)
                Next

                ''★ 2019.10 新 分類_予防
                If "$$$" <> save全サービス種類_分類_予防_201910(位置) Then
                    ' Reached only when the position has _201910 予防 data; otherwise those combos
                    ' keep whatever they held.
                    Dim str全サービス種類_分類_予防_201910() As String = Split(Replace(save全サービス種類_分類_予防_201910(位置), "&r_", vbCr), vbCr)
                    str全サービス種類_分類_予防_201910 = fc.s文字関係.RedimPreserve(str全サービス種類_分類_予防_201910, 5)
                    For 位置1 As Integer = 0 To str全サービス種類_分類_予防_201910.Length - 1
                        setComboSub(str全サービス種類_分類_予防_201910(位置1), c2_全サービス種類_分類_予防_201910(位置1), c4_全サービス種類_サービス種類_予防_201910(位置1), False)
                    Next
                End If
            Next


            ' The flag is re-enabled only after every position is filled; setComboSub switches it
            ' itself and expects it to be True while it runs.
            mIsIgnoreComboEvent = False
        End With

    End Sub

    ''' <summary>
    ''' Field 1 after the tab is the code looked up in the old or _201910 cache. If the entry found
    ''' has a 課金コード, the category item whose 内部キー equals its 分類 is selected, the service list is
    ''' rebuilt, and the service item whose 内部キー equals the 課金コード is selected. An empty code clears
    ''' both combos; a found entry with an empty 課金コード leaves both unchanged.
    ''' </summary>
    Private Sub setComboSub(ByVal codeStr As String, ByVal bunruiCombo As System.Windows.Forms.ComboBox, ByVal meisyoCombo As System.Windows.Forms.ComboBox, ByVal Is旧保険外 As Boolean)
        ' Positions without this category combo on screen are skipped.
        If bunruiCombo Is Nothing Then Exit Sub
        Dim strList() As String = Split(codeStr, vbTab)
        strList = fc.s文字関係.RedimPreserve(strList, 1)
        If "" <> strList(1) Then
            Dim 保険外 As cデータ_登録_保険外サービスBase = Nothing
            If Is旧保険外 Then
                保険外 = mCashManager.Get保険外サービス情報(strList(1))
            Else
                保険外 = mCashManager.Get保険外サービス情報_201910(strList(1))
            End If
            If "" <> 保険外.課金コード Then
                For Each com As cComboData In bunruiCombo.Items
                    If com.内部キー = 保険外.分類 Then
                        bunruiCombo.SelectedItem = com
                        Exit For
                    End If
                Next
                ' make付帯サービスコンボ is the same call the category click handler makes. The flag is
                ' False during the call and forced back to True afterwards, which matches the
                ' state set付帯サービス情報 holds.
                mIsIgnoreComboEvent = False
                make付帯サービスコンボ(bunruiCombo)

                mIsIgnoreComboEvent = True

                ' Service items exist only after the rebuild above, so this search must come after
                ' it.
                For Each com As cComboData In meisyoCombo.Items
                    If com.内部キー = 保険外.課金コード Then
                        meisyoCombo.SelectedItem = com
                        Exit For
                    End If
                Next

            End If
        Else
            ' SelectedIndex -1 clears both combos, so a blank stored line shows as no selection.
            bunruiCombo.SelectedIndex = -1
            meisyoCombo.SelectedIndex = -1
        End If
    End Sub
#End Region

    ''' <summary>
    ''' サービスコンボのクリック
    ''' </summary>
    Private Sub クライアントForm_cmbサービスClick(sender As Object, e As EventArgs)
        ' Selections made in code while the flag is True do not mark the screen as changed.
        If mIsIgnoreComboEvent Then Return
        Me.IsUpdate = True
    End Sub

    ''' <summary>
    ''' 分類コンボのクリックでサービス種類コンボ作成
    ''' </summary>
    Private Sub クライアントForm_cmb分類Click(sender As Object, e As EventArgs)
        ' Rebuilds the service list for the clicked category, but not while combos are filled in
        ' code, where setComboSub calls the rebuild itself.
        If mIsIgnoreComboEvent Then Return
        Dim bunruiCmb As ComboBox = DirectCast(sender, ComboBox)
        make付帯サービスコンボ(bunruiCmb)
    End Sub
#End Region
End Class
