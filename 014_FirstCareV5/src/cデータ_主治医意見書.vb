' Holds every answer of a physician opinion form for one client as public fields, saves and
' deletes it through the base data class, and lays it out as two pages of print cells.
' SaveData_Lock直後 assigns the plan number and the per-client creation number, but only for new
' records. SaveData_Ado stamps the selected client onto the record before the base save. Both
' SaveData_Ado and DeleteData_Ado refresh the client summary, and only after the base call
' succeeds. Print builds page one and then page two, copying each cell from an anchor cell with a
' direction from the imported 印刷セル_コピー方向 enum, so 下へ, 右へ and 同位置 can be written bare. Repeated row
' shapes go through Print程度, Print部位and程度 and Print留意事項, and PrintFooter runs on every page list
' at the end.
Imports FCLib.en.印刷セル_コピー方向
''' <summary>
''' Physician opinion form for one client, stored in its own table. It is numbered on first save,
''' and saving or deleting refreshes the client summary. It prints as two pages of cell lists.
''' </summary>
Public Class cデータ_主治医意見書
    Inherits cデータ_基本

    ''' <summary>
    ''' Client key for this form. SaveData_Ado overwrites it from the selected client on every save,
    ''' and DeleteData_Ado passes it to the summary refresh. Every client lookup in Print and
    ''' PrintFooter (kana, name, birth date, gender) also uses this field rather than the currently
    ''' selected client.
    ''' </summary>
    Public FK_利用者 As String
    ''' <summary>
    ''' Plan number, assigned only when SaveData_Lock直後 runs with isNew True. Nothing in Print reads
    ''' it.
    ''' </summary>
    Public FK_計画基準 As Integer
    ''' <summary>
    ''' Per-client creation number from SaveData_Lock直後. It is printed in each page footer after
    ''' "No:", so an edited form keeps showing the number it got when it was first saved.
    ''' </summary>
    Public 作成番号 As Integer
    ''' <summary>
    ''' Entry date. The top of page one checks it with isNullDate and falls back to a blank
    ''' template. The age calculation and the footer pass it to the date helpers without that check.
    ''' </summary>
    Public 記入年月日 As Date
    ''' <summary>
    ''' Applicant name. SaveData_Ado refills it from the selected client's simei on every save.
    ''' Print does not read this field and prints the name from Get利用者情報 instead.
    ''' </summary>
    Public 申請者 As String
    ''' <summary>
    ''' The applicant postcode is printed after a fixed 〒 that appears even when the postcode is
    ''' empty. The institution postcode, by contrast, gets 〒 only when it is non-empty.
    ''' </summary>
    Public 申請者住所_郵便番号 As String
    ''' <summary>
    ''' The four applicant address parts from 都道府県 to その他2 are joined with no separator before
    ''' wrapping. Any space wanted between parts has to be stored in the fields themselves.
    ''' </summary>
    Public 申請者住所_都道府県 As String
    Public 申請者住所_市区町村 As String
    Public 申請者住所_その他 As String
    Public 申請者住所_その他2 As String
    Public 申請者TEL As String
    ''' <summary>
    ''' Doctor name, printed after eight spaces of padding and passed through ConvertSecretString,
    ''' so the suppression setting applies to it.
    ''' </summary>
    Public 医師氏名 As String
    Public 医療機関名 As String
    ''' <summary>
    ''' The institution address parts are joined into one line with no wrapping, unlike the
    ''' applicant address, which is wrapped and cut to two lines.
    ''' </summary>
    Public 医療機関住所_郵便番号 As String
    Public 医療機関住所_都道府県 As String
    Public 医療機関住所_市区町村 As String
    Public 医療機関住所_その他 As String
    ''' <summary>
    ''' TEL and FAX both go through ConvertSecretString before printing, each after a label padded
    ''' with six spaces.
    ''' </summary>
    Public 医療機関TEL As String
    Public 医療機関FAX As String
    ''' <summary>
    ''' Last examination date. A null date prints a blank 年月日 template instead of a converted date.
    ''' </summary>
    Public 最終診察日 As Date
    ''' <summary>
    ''' Holds the label text itself. Print ticks 初回 or ２回目以上 only on exact equality, and the second
    ''' label uses a full-width ２, so a value written with a half-width 2 ticks neither box.
    ''' </summary>
    Public 意見書作成回数 As String
    ''' <summary>
    ''' Holds "有" or "無" as text. The department flags below are printed independently of it, so a
    ''' form marked 無 can still show ticked departments.
    ''' </summary>
    Public 他科受診_有無 As String
    Public 他科受診_内科 As Boolean
    Public 他科受診_精神科 As Boolean
    Public 他科受診_外科 As Boolean
    Public 他科受診_整形外科 As Boolean
    Public 他科受診_脳神経外科 As Boolean
    Public 他科受診_皮膚科 As Boolean
    Public 他科受診_泌尿器科 As Boolean
    Public 他科受診_婦人科 As Boolean
    Public 他科受診_眼科 As Boolean
    Public 他科受診_耳鼻咽喉科 As Boolean
    Public 他科受診_リハビリテーション科 As Boolean
    Public 他科受診_歯科 As Boolean
    Public 他科受診_その他 As Boolean
    ''' <summary>
    ''' Free text for the その他 department. It is printed in 8-point inside a bracket whether or not
    ''' 他科受診_その他 is set.
    ''' </summary>
    Public 他科受診_その他_内容 As String
    ''' <summary>
    ''' Diagnosis names and their onset dates are plain strings printed as stored. The onset dates
    ''' are not parsed as dates, so any text format reaches the page unchanged.
    ''' </summary>
    Public 診断名1 As String
    Public 診断名2 As String
    Public 診断名3 As String
    Public 診断名1_発症年月日 As String
    Public 診断名2_発症年月日 As String
    Public 診断名3_発症年月日 As String
    ''' <summary>
    ''' Holds one of the labels 安定, 不安定 or 不明. Print compares with = against the label, so
    ''' surrounding spaces or other wording tick nothing.
    ''' </summary>
    Public 症状としての安定性 As String
    ''' <summary>
    ''' Free text wrapped at width 30. Only the first two wrapped lines reach the page.
    ''' </summary>
    Public 症状としての安定性_具体的状況 As String
    ''' <summary>
    ''' Free text wrapped at width 55. Only ten wrapped lines are printed, so anything longer is cut
    ''' at the page.
    ''' </summary>
    Public 治療内容_経過_投薬内容 As String
    ''' <summary>
    ''' Each treatment flag ticks one box in the 特別な医療 section. The nine 処置内容 flags are laid out as
    ''' five boxes on the first row and four on the second.
    ''' </summary>
    Public 処置内容_点滴の管理 As Boolean
    Public 処置内容_中心静脈栄養 As Boolean
    Public 処置内容_透析 As Boolean
    Public 処置内容_ストーマの処置 As Boolean
    Public 処置内容_酸素療法 As Boolean
    Public 処置内容_レスピレーター As Boolean
    Public 処置内容_気管切開 As Boolean
    Public 処置内容_疼痛看護 As Boolean
    Public 処置内容_経管栄養 As Boolean
    ''' <summary>
    ''' The 特別対応 and 失禁対応 flags print on their own rows under the two treatment rows, aligned with
    ''' the 特別な対応 and 失禁への対応 labels.
    ''' </summary>
    Public 特別対応_モニター測定 As Boolean
    Public 特別対応_褥瘡の処置 As Boolean
    Public 失禁対応_カテーテル As Boolean
    ''' <summary>
    ''' Print matches this value case-insensitively against 自立, J1 to J2, A1 to A2, B1 to B2 and C1
    ''' to C2.
    ''' </summary>
    Public 寝たきり度 As String
    ''' <summary>
    ''' Print matches this value case-insensitively against 自立, Ⅰ, Ⅱa, Ⅱb, Ⅲa, Ⅲb, Ⅳ and M.
    ''' </summary>
    Public 認知症自立度 As String
    ''' <summary>
    ''' 短期記憶, 認知能力 and 伝達能力 hold option label text such as 問題なし or いくらか困難 and are matched exactly in
    ''' Print. A value not equal to one of the printed labels leaves the whole row unticked.
    ''' </summary>
    Public 短期記憶 As String
    Public 認知能力 As String
    Public 伝達能力 As String
    ''' <summary>
    ''' Holds "無" or "有". The symptom flags that follow are printed regardless of this value.
    ''' </summary>
    Public 問題行動_有無 As String
    Public 問題行動_幻視幻聴 As Boolean
    Public 問題行動_妄想 As Boolean
    Public 問題行動_昼夜逆転 As Boolean
    Public 問題行動_暴言 As Boolean
    Public 問題行動_暴行 As Boolean
    Public 問題行動_介護への抵抗 As Boolean
    Public 問題行動_徘徊 As Boolean
    Public 問題行動_火の不始末 As Boolean
    Public 問題行動_不潔行為 As Boolean
    Public 問題行動_異食行動 As Boolean
    Public 問題行動_性的問題行動 As Boolean
    Public 問題行動_その他 As Boolean
    Public 問題行動_その他_内容 As String
    ''' <summary>
    ''' 精神神経症状の有無 and 精神神経症状_受診の有無 hold "無" or "有". The symptom name and the specialist text print
    ''' in their own cells whatever these hold.
    ''' </summary>
    Public 精神神経症状の有無 As String
    Public 精神神経症状名 As String
    Public 精神神経症状_受診の有無 As String
    Public 精神神経症状_専門医 As String
    ''' <summary>
    ''' Holds "右" or "左". Any other value leaves both boxes empty.
    ''' </summary>
    Public 利き腕 As String
    ''' <summary>
    ''' Weight and height are strings printed verbatim in centered, bold-framed boxes, followed by
    ''' fixed kg and cm labels.
    ''' </summary>
    Public 体重 As String
    Public 身長 As String
    ''' <summary>
    ''' Holds 増加, 維持 or 減少 as text.
    ''' </summary>
    Public 体重の変化 As String
    ''' <summary>
    ''' Each body item pairs a flag with free 部位 text and a 程度 string. Print程度 ticks 軽, 中 or 重 only
    ''' when 程度 equals one of them exactly.
    ''' </summary>
    Public 身体状態_四肢欠損 As Boolean
    Public 身体状態_四肢欠損_部位 As String
    Public 身体状態_麻痺 As Boolean
    Public 身体状態_麻痺_右上肢 As Boolean
    Public 身体状態_麻痺_右上肢_程度 As String
    Public 身体状態_麻痺_左上肢 As Boolean
    Public 身体状態_麻痺_左上肢_程度 As String
    Public 身体状態_麻痺_右下肢 As Boolean
    Public 身体状態_麻痺_右下肢_程度 As String
    Public 身体状態_麻痺_左下肢 As Boolean
    Public 身体状態_麻痺_左下肢_程度 As String
    Public 身体状態_麻痺_その他 As Boolean
    Public 身体状態_麻痺_その他_部位 As String
    Public 身体状態_麻痺_その他_程度 As String
    Public 身体状態_筋力低下 As Boolean
    Public 身体状態_筋力低下_部位 As String
    Public 身体状態_筋力低下_程度 As String
    Public 身体状態_褥瘡 As Boolean
    Public 身体状態_褥瘡_部位 As String
    Public 身体状態_褥瘡_程度 As String
    Public 身体状態_皮膚疾患 As Boolean
    Public 身体状態_皮膚疾患_部位 As String
    Public 身体状態_皮膚疾患_程度 As String
    Public 身体状態_関節拘縮 As Boolean
    Public 身体状態_関節拘縮_部位 As String
    Public 身体状態_関節拘縮_程度 As String
    Public 身体状態_関節痛み As Boolean
    Public 身体状態_関節痛み_部位 As String
    Public 身体状態_関節痛み_程度 As String
    Public 身体状態_関節拘縮_肩関節_左 As Boolean
    Public 身体状態_関節拘縮_肩関節_右 As Boolean
    Public 身体状態_関節拘縮_股関節_左 As Boolean
    Public 身体状態_関節拘縮_股関節_右 As Boolean
    Public 身体状態_関節拘縮_肘関節_左 As Boolean
    Public 身体状態_関節拘縮_肘関節_右 As Boolean
    Public 身体状態_関節拘縮_膝関節_左 As Boolean
    Public 身体状態_関節拘縮_膝関節_右 As Boolean
    ''' <summary>
    ''' The 失調 side flags print as separate right and left boxes for the upper limb, the lower limb
    ''' and the trunk, with right always before left.
    ''' </summary>
    Public 身体状態_失調付随運動 As Boolean
    Public 身体状態_失調_上肢_左 As Boolean
    Public 身体状態_失調_上肢_右 As Boolean
    Public 身体状態_失調_下肢_左 As Boolean
    Public 身体状態_失調_下肢_右 As Boolean
    Public 身体状態_失調_体幹_左 As Boolean
    Public 身体状態_失調_体幹_右 As Boolean
    ''' <summary>
    ''' The next two fields hold the codes "1" to "3" that Print compares against, not the printed
    ''' labels.
    ''' </summary>
    Public 移動_屋外歩行 As String
    Public 移動_車いすの使用 As String
    ''' <summary>
    ''' The 装具使用 flags are independent, so several boxes can be ticked at the same time.
    ''' </summary>
    Public 移動_装具使用_ない As Boolean
    Public 移動_装具使用_屋外 As Boolean
    Public 移動_装具使用_屋内 As Boolean
    ''' <summary>
    ''' 栄養_食事行為 and 栄養_栄養状態 hold the codes "1" or "2", not the printed labels.
    ''' </summary>
    Public 栄養_食事行為 As String
    Public 栄養_栄養状態 As String
    Public 栄養_留意点 As String
    ''' <summary>
    ''' Each 対処方針 flag ticks one box. The boxes run as eight on the first row, then six on the
    ''' second, followed by a bracket for その他内容.
    ''' </summary>
    Public 対処方針_尿失禁 As Boolean
    Public 対処方針_転倒骨折 As Boolean
    Public 対処方針_移動能力低下 As Boolean
    Public 対処方針_褥瘡 As Boolean
    Public 対処方針_心肺機能低下 As Boolean
    Public 対処方針_閉じこもり As Boolean
    Public 対処方針_意欲低下 As Boolean
    Public 対処方針_徘徊 As Boolean
    Public 対処方針_低栄養 As Boolean
    Public 対処方針_摂食嚥下機能低下 As Boolean
    Public 対処方針_脱水 As Boolean
    Public 対処方針_易感染症 As Boolean
    Public 対処方針_がん等による疼痛 As Boolean
    Public 対処方針_その他 As Boolean
    Public 対処方針_その他内容 As String
    ''' <summary>
    ''' Free text printed on one line, 230 in, over a bracket of 96 spaces, with no wrapping.
    ''' </summary>
    Public 対処方針_文章 As String
    ''' <summary>
    ''' Holds "1", "2" or "3" for expected, not expected and unknown.
    ''' </summary>
    Public 改善の見通し As String
    ''' <summary>
    ''' The 医学的管理 flags are laid out in a grid of up to four boxes per row. 看護職員相談支援 sits third in
    ''' the first row even though it is declared last.
    ''' </summary>
    Public 医学的管理_訪問診療 As Boolean
    Public 医学的管理_訪問看護 As Boolean
    Public 医学的管理_訪問リハビリ As Boolean
    Public 医学的管理_通所リハ As Boolean
    Public 医学的管理_短期入所療養介護 As Boolean
    Public 医学的管理_訪問歯科診療 As Boolean
    Public 医学的管理_訪問歯科衛生指導 As Boolean
    Public 医学的管理_訪問薬剤管理指導 As Boolean
    Public 医学的管理_栄養食事指導 As Boolean
    Public 医学的管理_その他 As Boolean
    Public 医学的管理_その他_内容 As String
    Public 医学的管理_看護職員相談支援 As Boolean
    ''' <summary>
    ''' Each 介護サービス item pairs a value, matched against "特になし" or "あり", with a detail text, and
    ''' Print留意事項 prints one pair per row. 介護サービス_その他 has only text.
    ''' </summary>
    Public 介護サービス_血圧 As String
    Public 介護サービス_血圧_内容 As String
    Public 介護サービス_嚥下 As String
    Public 介護サービス_嚥下_内容 As String
    Public 介護サービス_摂食 As String
    Public 介護サービス_摂食_内容 As String
    Public 介護サービス_移動 As String
    Public 介護サービス_移動_内容 As String
    Public 介護サービス_運動 As String
    Public 介護サービス_運動_内容 As String
    Public 介護サービス_その他 As String
    ''' <summary>
    ''' Holds "無", "有" or "不明". The detail text prints between the 有 and 不明 boxes.
    ''' </summary>
    Public 感染症有無 As String
    Public 感染症有無_内容 As String
    ''' <summary>
    ''' Free text wrapped at width 55 and cut to fifteen lines for the special-notes box.
    ''' </summary>
    Public 特記事項 As String

    ''' <summary>
    ''' Returns the runtime type, so a derived class reports its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function


    ''' <summary>
    ''' Parameterless constructor. It chains to the two-argument constructor, so the ModifyList
    ''' registrations there run on both paths.
    ''' </summary>
    Sub New()
        ' This table name must match the one used for the number lookups in SaveData_Lock直後. If
        ' one is changed without the other, numbering reads a different table.
        Me.New(Nothing, "T_サービス計画_療養管理_病院_主治医意見書")
    End Sub
    Sub New(itemList As List(Of cItemData), tblName As String)
        ' MyBase.New runs first, so the ModifyList registrations are made after the base has been
        ' given the item list and the table name.
        MyBase.New(itemList, tblName)
        ' These four fields are the ones filled in by the save methods below. FK_利用者 and 申請者 are
        ' set in SaveData_Ado, and FK_計画基準 and 作成番号 are set in SaveData_Lock直後.
        ModifyList("FK_利用者")
        ModifyList("FK_計画基準")
        ModifyList("作成番号")
        ModifyList("申請者")
    End Sub
    ''' <summary>
    ''' Mincho font name used for the answer text. The headings use ＭＳ ゴシック.
    ''' </summary>
    Private StrFonM As String = "ＭＳ 明朝"
    ''' <summary>
    ''' Runs with the open adoObj and the new-record flag. It always returns True, so numbering
    ''' never stops the save.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        ' Numbers are assigned only to new records, so an edited form keeps its plan number and
        ' creation number.
        If isNew Then
            ' The plan-number lookup passes True and an empty filter over the whole table. The
            ' creation-number call passes False and a per-client filter. Both results are stored
            ' exactly as returned.
            Me.FK_計画基準 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_療養管理_病院_主治医意見書", "FK_計画基準", True, "")
            ' The creation number is counted per client. The filter limits the lookup to rows with
            ' the selected client's key. Quotes are doubled so a key containing an apostrophe
            ' still forms a valid filter. The leading "" turns a Nothing key into an empty string.
            Me.作成番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_療養管理_病院_主治医意見書", "作成番号", False, String.Format("[FK_利用者] = '{0}'", ("" & mFirstCare_共通情報.Selected利用者Key).Replace("'", "''")))
        End If
        Return True
    End Function

    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        ' The client key and applicant name are overwritten from the currently selected client on
        ' every save, including edits. Whatever value was loaded into these fields is replaced.
        Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        ' The name comes from Get利用者情報 for the selected key, so it reflects that client's record
        ' at the moment of saving.
        Me.申請者 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
        ' If the base save fails, the client summary is not refreshed and False is returned.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False
        ' Any result of the refresh is not checked. Once the base save has succeeded, the method
        ' returns True.
        Call mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True
    End Function

    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        ' The summary refresh uses the key stored on this record, not the currently selected
        ' client. It runs only after the base delete succeeds.
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False
        ' The delete path uses the same refresh call and the same False argument as the save path,
        ' on the adoObj the delete ran with.
        Call mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True
    End Function

    ''' <summary>
    ''' Builds both pages as cell lists and appends them to the target list. Layout is relative:
    ''' each cell is copied from an anchor with a placement argument and then adjusted.
    ''' </summary>
    Public Sub Print(TargetPrintDataListOfLIst As List(Of List(Of c印刷_Cell)))
        ' PrintCell is the running cell. HonninCell is the left-edge anchor of the current row,
        ' and PrintCell_Base is the bold frame around the current section. pc在 and pc副 keep
        ' secondary anchors that later cells are copied from.
        Dim tempStr As String
        Dim HonninCell As c印刷_Cell
        Dim PrintCell_Base As c印刷_Cell
        Dim PrintCell As c印刷_Cell
        Dim pc在 As c印刷_Cell
        Dim pc副 As c印刷_Cell
        ' PData collects page one. It is added to the target list when page one ends and is then
        ' replaced by a new list for page two.
        Dim PData As New List(Of c印刷_Cell)
        ' W is the printable width. It stretches frames and value areas to the right edge, either
        ' directly or as W minus a cell's left.
        Dim W As Integer = m印刷処理.PrintableSize.Width
        PrintCell = New c印刷_Cell
        ' The first cell is created new rather than copied, so every setting it needs is assigned
        ' explicitly below.
        PData.Add(PrintCell)

        '***************************************************************************
        'タイトル
        '***************************************************************************
        With PrintCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .FontBold = True
            .Text1 = "主治医意見書"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 0
            ' Top 100 and left 0 make the title the origin of page one. Every later page-one cell
            ' is positioned from it or from cells derived from it.
            .top = 100
            .height = 80
            .width = 1400
        End With

        ' pc副 keeps the title so the applicant block can be copied below the title, not below the
        ' 記入日 cells built next.
        pc副 = PrintCell

        '***************************************************************************
        '記入日
        '***************************************************************************
        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        ' The 記入日 label is copied from the title with no direction argument. It sets size 9 and
        ' clears bold, both of which the title had set.
        PData.Add(PrintCell)
        With PrintCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "記入日"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = 150
        End With

        ' This blank template is what prints when 記入年月日 is a null date.
        tempStr = "　　　年　月　日"
        ' With no entry date, a blank date template is printed instead.
        If FCLib.mAdo.isNullDate(記入年月日) = False Then
            tempStr = FCLib.fc.d日付関係.和暦YMD(Me.記入年月日, False)
        End If

        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        PData.Add(PrintCell)
        With PrintCell
            .Text1 = tempStr
            ' The underline makes the date, or the blank template, read as a fill-in field.
            .WithUnderLine = 1
        End With

        '***************************************************************************
        '申請者
        '***************************************************************************
        PrintCell = pc副.CellCopy(pc副, PData, 下へ, 1)
        ' Copied below the title with 下へ. The frame is turned back on because the title had
        ' NoFrame set.
        With PrintCell
            .Fontsize = 9
            .FontBold = False
            .NoFrame = False
            .Text1 = "申　請　者"
            ' Height 150 is the sum of the furigana, name and birth rows built to its right: 40 +
            ' 70 + 40.
            .height = 150
            .width = 240
        End With

        ' HonninCell anchors the current left-column row. Each new row is copied from it and then
        ' becomes the new anchor.
        HonninCell = PrintCell

        '基本フレーム
        PrintCell_Base = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell_Base
            ' Widened to the full printable width so the bold frame spans the whole applicant
            ' block. Its height starts at the label's 150 and grows as rows are added.
            .width = W
            .FrameBold = 5
        End With

        'ふりがな
        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            .NoFrame = True
            ' From here on the mincho font is used for the furigana cell and the cells copied from
            ' it, until a cell sets another font.
            .FontName = Me.StrFonM
            .Text1 = "（ふりがな）"
            .height = 40
            .width = 650
        End With

        ' Kept so the gender column can be placed beside the furigana cell after the name rows are
        ' built.
        pc在 = PrintCell

        ' A zero-height line cell under the furigana row draws the separator between the kana and
        ' the name.
        pc副 = PrintCell.CellCopy(PrintCell, PData, 下へ, 1)
        With pc副
            .AttrLine = True
            .height = 0
        End With

        '氏名の表示
        pc副 = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With pc副
            .NoFrame = True
            ' The kana text starts 200 to the right so it clears the （ふりがな） label.
            .left += 200
            ' The kana name and the other personal fields below go through ConvertSecretString, so
            ' the suppression setting can hide them.
            .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(Me.FK_利用者).KanaSei & " " & mCashManager.Get利用者情報(Me.FK_利用者).KanaMei, 0)
        End With

        '本人が氏名の真下に来るようにする
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ, 1)
        ' The printed name is the client record's simei looked up by FK_利用者, not the stored 申請者
        ' field.
        With PrintCell
            .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(Me.FK_利用者).simei, 0)
            .Fontsize = 13
            .FontName = "ＭＳ ゴシック"
            .height = 70
        End With

        ' Birth row copied below the name with its frame on, so it draws a 40-high box.
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ, 1)
        With PrintCell
            .FontName = Me.StrFonM
            .Fontsize = 11
            .NoFrame = False
            .height = 40
        End With

        '補助編集変数へ格納
        tempStr = FCLib.fc.d日付関係.和暦YMD(mCashManager.Get利用者情報(Me.FK_利用者).birth, False)

        '　　　年　　月　　日生　(歳)を選択している場合の細工
        pc副 = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        ' The era markers are overlaid on the birth row as 40-wide cells separated by 20-wide
        ' dots. Each marker is circled when its character occurs in the era-format birth date. For
        ' example, a date text that begins with 昭和 circles 昭 only.
        With pc副
            .NoFrame = True
            .Fontsize = 9
            .Text1 = "明"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .left += 20
            .width = 40
            ' The birth date text is searched for each era character. Only 明, 大 and 昭 are offered,
            ' so a birth date in any other era circles none of them.
            If InStr(tempStr, .Text1) > 0 Then
                .WithCircle = 20
            End If
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ, 1)
        With pc副
            .Text1 = "・"
            .width = 20
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ, 1)
        With pc副
            .Text1 = "大"
            .width = 40
            If InStr(tempStr, .Text1) > 0 Then
                .WithCircle = 20
            End If
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ, 1)
        With pc副
            .Text1 = "・"
            .width = 20
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ, 1)
        With pc副
            .Text1 = "昭"
            .width = 40
            If InStr(tempStr, .Text1) > 0 Then
                .WithCircle = 20
            End If
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ, 1)
        With pc副
            ' Shifted 50 right of the last era marker to leave a gap before the date text.
            .left += 50
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            ' Mid from position 3 drops the first two characters, the era name, leaving the year,
            ' month and day followed by 生.
            .Text1 = Mid(tempStr, 3) & "生"
            .width = 250
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ, 1)
        With pc副
            ' The age is computed as of the entry date, not the print date.
            .Text1 = "(" & FCLib.fc.d日付関係.年齢(mCashManager.Get利用者情報(Me.FK_利用者).birth, Me.記入年月日) & ") 歳"
            ' Prints as "(n) 歳", where n is whatever 年齢 returns for the birth date and the entry
            ' date.
            .width = 150
        End With

        '性別に関する記述
        PrintCell = pc在.CellCopy(pc在, PData, 右へ, 1)
        ' Gender column placed to the right of the furigana cell kept in pc在. Its height of 150
        ' spans all three name rows.
        With PrintCell
            .NoFrame = False
            .width = 100
            .height = 150
        End With

        pc副 = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With pc副
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            ' Moved down 20 so 男, the dot and 女, stacked at height 40 each, sit inside the
            ' 150-high column.
            .top += 20
            .height = 40
            .Text1 = ("男")
            ' Gender must match "男性" or "女性" exactly. Any other value circles neither.
            If mCashManager.Get利用者情報(Me.FK_利用者).seibetu = "男性" Then
                .WithCircle = 30
            End If
        End With

        ' The separator dot is copied straight below 男 and keeps its width and centering.
        pc副 = pc副.CellCopy(pc副, PData, 下へ)
        pc副.Text1 = "・"

        pc副 = pc副.CellCopy(pc副, PData, 下へ)
        With pc副
            .Text1 = ("女")
            If mCashManager.Get利用者情報(Me.FK_利用者).seibetu = "女性" Then
                .WithCircle = 30
            End If
        End With

        ' The address box is copied from the gender column with no direction argument and then
        ' stretched to the right edge.
        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            ' Stretches the address cell from its left edge to the printable width. For example,
            ' with W 1600 and left 600 the width becomes 1000.
            .width = W - .left
        End With

        '住所（郵便番号）
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            ' The postcode is overlaid on the address box as a 35-high line without a frame.
            .NoFrame = True
            .Text1 = "〒" & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.申請者住所_郵便番号, 0)
            .height = 35
        End With

        '住所（都道府県〜その他2）
        Dim pstr() As String
        ' temI is the counter for the wrapped-line loops used later for treatment text and notes.
        Dim temI As Integer
        ' The joined address is wrapped with a width argument of 22. ReDim Preserve fixes the
        ' array at indices 0 to 2, so a short address still has elements 1 and 2. Any wrapped
        ' lines after the second are dropped, and element 0 is never printed.
        pstr = m印刷処理.MakeSentence(申請者住所_都道府県 & 申請者住所_市区町村 & 申請者住所_その他 & 申請者住所_その他2, 22, vbCrLf, False)
        ReDim Preserve pstr(2)
        ' Address lines are stacked below the postcode with 下へ and keep its height of 35.
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, pstr(1), 0)
        End With
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, pstr(2), 0)
        End With

        '申請者TEL
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            ' Indented 50 so the contact line stands apart from the address lines.
            .left += 50
            .Text1 = "連絡先  " & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.申請者TEL, 0)
        End With


        ' Back to the left anchor: the doctor block is copied below the applicant label as a
        ' full-width row 240 high.
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .width = W
            .height = 240
            ' The bold frame's height grows by every row added under it, so it encloses the whole
            ' applicant block. A new row must also add its height here, or the frame stops short.
            PrintCell_Base.height += .height
        End With

        '案内文章
        HonninCell = PrintCell

        ' Guidance text is overlaid inside the doctor block, indented 20 and without a frame.
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .FontName = Me.StrFonM
            .left += 20
            .NoFrame = True
            .Text1 = "上記の申請者に関する意見は以下の通りです。"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            ' The consent boxes are fixed □ characters, and no field ticks them.
            .Text1 = "主治医として、本意見書が介護サービス計画作成等に利用されることに　　□同意する。　　□同意しない。"
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = "医師氏名" & Space(8) & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.医師氏名, 0)
            .height = 40
            ' Width 1200 leaves room on the right for the phone and FAX column.
            .width = 1200
        End With

        '区切り線
        pc副 = PrintCell.CellCopy(PrintCell, PData, 下へ)
        ' Each separator is a zero-height line cell copied below the row it underlines.
        With pc副
            .AttrLine = True
            .height = 0
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            ' The institution name is printed as stored. Only the fields wrapped in
            ' ConvertSecretString follow the suppression setting.
            .Text1 = "医療機関名" & Space(6) & Me.医療機関名
        End With

        ' pc在 keeps the institution-name row so the phone column can be copied to its right.
        pc在 = PrintCell

        '区切り線
        pc副 = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With pc副
            .AttrLine = True
            .height = 0
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            ' Pushed down 10 so the address sits clear of the separator drawn under the
            ' institution name.
            .top += 10
            .Text1 = "医療機関所在地" & Space(2)
            ' The 〒 prefix is added only for a non-empty postcode. In VB a Nothing string equals
            ' "", so Nothing also skips it.
            If "" <> Me.医療機関住所_郵便番号 Then
                .Text1 &= "〒" & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.医療機関住所_郵便番号 & " ", 0)
            End If
            .Text1 &= m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.医療機関住所_都道府県 & Me.医療機関住所_市区町村 & Me.医療機関住所_その他, 0)
            .height = 30
        End With

        '区切り線
        pc副 = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With pc副
            .AttrLine = True
            .height = 0
        End With

        ' The phone cell is copied to the right of the institution name, moved a further 150 right
        ' and made 420 wide.
        PrintCell = pc在.CellCopy(pc在, PData, 右へ)
        With PrintCell
            .width = 420
            .left += 150
            .Text1 = "電話" & Space(6) & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.医療機関TEL, 0)
        End With

        '区切り線
        pc副 = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With pc副
            .AttrLine = True
            .height = 0
        End With

        ' FAX is copied below the phone cell, so the two stack in the right column with their own
        ' separators.
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = "FAX " & Space(6) & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.医療機関FAX, 0)
        End With

        '区切り線
        pc副 = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With pc副
            .AttrLine = True
            .height = 0
        End With

        '(1)最終診察日
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .Text1 = "（１）最 終 診 察 日"
            ' The label width of 400 sets the value column for rows (1) to (3) of this block.
            .width = 400
            .height = 50
            ' Each numbered row adds its height to the section frame. The first row's height came
            ' from the cell the frame was copied from.
            PrintCell_Base.height += .height
        End With
        ' The anchor is updated here, so row (2) is copied below row (1) rather than below the
        ' doctor block.
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            ' Same rule, so the value area always ends at the printable width whatever the label
            ' width.
            .width = W - .left
        End With

        pc副 = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With pc副
            .FontName = Me.StrFonM
            ' A null date prints blank era-style spaces so there is room to write by hand.
            If FCLib.mAdo.isNullDate(Me.最終診察日) = False Then
                ' Printed in era format by 和暦YMD, the same helper used for the entry date.
                .Text1 = FCLib.fc.d日付関係.和暦YMD(Me.最終診察日, False)
            Else
                .Text1 = "　　　　年　　月　　日"
            End If
        End With

        '(2)意見書の初回/2回目
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .Text1 = "（２）意見書作成回数"
            ' Row (2) sets no height of its own, so it keeps 50 from row (1) and adds that 50 to
            ' the frame.
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .width = W - .left
        End With

        pc副 = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With pc副
            .NoFrame = True
            .Text1 = "初回"
            .FontName = Me.StrFonM
            ' Ticked only when the stored text equals the label exactly. Any other value leaves
            ' both boxes empty.
            If 意見書作成回数 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' Width 150 is carried over to the ２回目以上 box copied next.
            .width = 150
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "２回目以上"
            If 意見書作成回数 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .Text1 = "（３）他科受診の有無"
            ' Height 130 gives room for the 有/無 line and the two department rows.
            .height = 130
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .width = W - .left
        End With

        pc副 = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With pc副
            .NoFrame = True
            .Text1 = "有"
            .FontName = Me.StrFonM
            ' Exact text match against 有 and 無. Values not equal to either leave both unticked.
            If 他科受診_有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .height = 40
            .width = 150
        End With

        ' PrintCell marks the start of this checkbox row so the next row can be copied below it.
        PrintCell = pc副
        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "無"
            If 他科受診_有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pc副 = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With pc副
            .Text1 = "(有の場合)→"
            ' The arrow label is 210 wide, and the first department box starts at its right edge.
            .width = 210
        End With

        ' PrintCell keeps the arrow label so the second department row can be started under it.
        PrintCell = pc副
        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "内科"
            If 他科受診_内科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "精神科"
            If 他科受診_精神科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 160
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "外科"
            If 他科受診_外科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "整形外科"
            If 他科受診_整形外科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "脳神経外科"
            If 他科受診_脳神経外科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 240
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "皮膚科"
            If 他科受診_皮膚科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 160
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "泌尿器科"
            If 他科受診_泌尿器科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 160
        End With

        ' The second department row starts from the "(有の場合)→" cell, shifted 50 to the right.
        pc副 = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With pc副
            .left += 50
            .Text1 = "婦人科"
            If 他科受診_婦人科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 160
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "眼科"
            If 他科受診_眼科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "耳鼻咽喉科"
            If 他科受診_耳鼻咽喉科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 240
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "ﾘﾊﾋﾞﾘﾃｰｼｮﾝ科"
            If 他科受診_リハビリテーション科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 260
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "歯科"
            If 他科受診_歯科 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "その他"
            If 他科受診_その他 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .Text1 = "（" & Space(18) & "）"
            .width = 120
        End With

        ' The free text is overlaid inside the bracket placeholder at size 8, so longer text can
        ' fit into the 120-wide space.
        pc副 = pc副.CellCopy(pc副, PData, 同位置, 1)
        With pc副
            .left += 35
            .Fontsize = 8
            .Text1 = Me.他科受診_その他_内容
        End With

        '傷病について
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .NoFrame = True
            .Text1 = "１．傷病に関する意見"
            ' The 20 gap separates section 1 from the header frame above it.
            .top += 20
            .height = 40
        End With

        ' The framed cell below the heading becomes both the section anchor and the source of the
        ' section frame.
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .NoFrame = False
            ' This 250 becomes the initial height of the section-1 frame copied next. Later rows
            ' add 140 and 500 to it.
            .height = 250
            .width = W
        End With

        HonninCell = PrintCell

        '(1)診断名及び発症年月日
        PrintCell_Base = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell_Base
            ' A new bold frame starts for section 1. PrintCell_Base now points at it, so the
            ' header frame is no longer grown.
            .FrameBold = 5
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（１）診断名（特定疾病または生活機能低下の直接の原因となっている傷病名については１．に記入）及び発症年月日"
            .height = 50
        End With

        ' A zero-height line cell draws the underline under part of the heading.
        pc副 = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With pc副
            .AttrLine = True
            .top += 40
            .height = 0
            .left += 240
            ' Two underline segments are drawn under parts of the heading. The second is copied to
            ' the right and moved a further 110.
            .width = 120
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .left += 110
            .width = 680
        End With


        pc副 = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With pc副
            ' Fifty spaces give the underline its length. The diagnosis text itself is overlaid
            ' afterwards.
            .Text1 = "１．" & Space(50)
            .WithUnderLine = 1
            .height = 60
            ' Width 950 leaves space on the right for the onset label and its bracket.
            .width = 950
            .left += 80
        End With

        PrintCell = pc副
        ' pc在 keeps the first diagnosis row so the onset-date column can be built to its right.
        pc在 = pc副

        pc副 = pc副.CellCopy(pc副, PData, 下へ)
        With pc副
            .Text1 = "２．" & Space(50)
            .WithUnderLine = 1
        End With

        pc副 = pc副.CellCopy(pc副, PData, 下へ)
        With pc副
            .Text1 = "３．" & Space(50)
            .WithUnderLine = 1
        End With

        ' The diagnosis names are overlaid on the numbered blank lines, offset 50 so they clear
        ' the "１．" numbering.
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .left += 50
            .FontName = Me.StrFonM
            .Text1 = Me.診断名1
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = Me.診断名2
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = Me.診断名3
        End With

        pc在 = pc在.CellCopy(pc在, PData, 右へ)
        With pc在
            .Text1 = "発症年月日"
            ' Each 発症年月日 label is 180 wide. The next two are copied below it and keep the 60-high
            ' spacing of the diagnosis lines.
            .width = 180
        End With

        ' PrintCell keeps the first onset label so the brackets are built to its right.
        PrintCell = pc在
        pc在 = pc在.CellCopy(pc在, PData, 下へ)
        With pc在
            .Text1 = "発症年月日"
        End With

        pc在 = pc在.CellCopy(pc在, PData, 下へ)
        With pc在
            .Text1 = "発症年月日"
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "（" & Space(32) & "）"
            ' A bracket of 32 spaces, 240 wide, holds each onset date.
            .width = 240
        End With
        pc在 = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = "（" & Space(32) & "）"
        End With
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = "（" & Space(32) & "）"
        End With

        ' The onset dates are overlaid inside the bracket placeholders, starting from the first
        ' one kept in pc在.
        PrintCell = pc在.CellCopy(pc在, PData, 同位置, 1)
        With PrintCell
            .FontName = Me.StrFonM
            .left += 50
            .Text1 = Me.診断名1_発症年月日
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = Me.診断名2_発症年月日
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = Me.診断名3_発症年月日
        End With

        '(2)症状としての安定性
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            ' Row (2) is 140 high and adds that height to the section frame.
            .height = 140
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = False
            ' Unlike the other (n) labels, this one keeps a frame around its 50-high label.
            .Text1 = "（２）症状としての安定性"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .FontName = Me.StrFonM
            .NoFrame = True
            ' The options start 900 into the label row. 不安定 and 不明 are copied from it with no
            ' direction argument.
            .left += 900
            .Text1 = "安定"
            If Me.症状としての安定性 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            .Text1 = "不安定"
            If Me.症状としての安定性 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            .Text1 = "不明"
            If Me.症状としての安定性 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            ' left is set to 0 absolutely, so the explanation starts at the page edge rather than
            ' under the options.
            .left = 0
            .Text1 = "（「不安定」とした場合、具体的な状況を記入）"
            .width = 800
        End With

        ' The stability details get two wrapped lines at width 30. Anything beyond the second line
        ' is cut by the ReDim.
        pstr = m印刷処理.MakeSentence(Me.症状としての安定性_具体的状況, 30, vbCrLf, False)
        ReDim Preserve pstr(2)

        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            .Text1 = pstr(1)
            .height = 40
        End With
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = pstr(2)
        End With

        '(3)経過、投薬内容を含む治療内容
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            ' Row (3) is 500 high, enough for the 50 heading, the 40 note and ten lines at 40.
            .height = 500
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（３）生活機能低下の直接の原因となっている傷病または特定疾病の経過及び投薬内容を含む治療内容"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .left += 80
            .Text1 = "〔最近（概ね6か月以内）介護に影響のあったもの及び特定疾病についてはその診断の根拠等について記入〕"
            .height = 40
        End With

        pc副 = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With pc副
            .AttrLine = True
            .top += 40
            .height = 0
            .left += 30
            ' The first underline segment is 715 wide and sits under part of the note. The second
            ' is copied right, moved 70 and made 120 wide.
            .width = 715
        End With

        pc副 = pc副.CellCopy(pc副, PData, 右へ)
        With pc副
            .left += 70
            .width = 120
        End With

        ' Treatment text is wrapped at width 55 and fixed at ten lines, 1 to 10. Extra lines are
        ' discarded and missing ones print as empty cells.
        pstr = m印刷処理.MakeSentence(Me.治療内容_経過_投薬内容, 55, vbCrLf, False)
        ReDim Preserve pstr(10)
        For temI = 1 To 10
            PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
            With PrintCell
                .FontName = Me.StrFonM
                ' left is reset on every line, so all ten lines start at the same absolute
                ' position instead of drifting.
                .left = 5
                .Text1 = pstr(temI)
            End With
        Next

        '特別な医療
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .NoFrame = True
            .Text1 = "２．特 別 な 医 療　（過去１４日間以内に受けた医療のすべてにチェック）"
            .top += 20
            .height = 40
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .NoFrame = False
            ' Height 180 covers the four treatment rows at 40 each: two 処置内容 rows, 特別な対応 and
            ' 失禁への対応.
            .height = 180
            .width = W
        End With

        HonninCell = PrintCell
        PrintCell_Base = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell_Base
            ' Bold frame for section 2. This section has only one row, so nothing is added to its
            ' height.
            .FrameBold = 5
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "処置内容"
            .WithUnderLine = 1
            .left += 20
            ' The label width of 250 sets where the treatment boxes begin.
            .width = 250
            .height = 40
        End With

        ' pc副 marks the start of the first treatment row. The second row of treatments is copied
        ' below it.
        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            ' The previous row is skipped so 特別な対応 lines up with the モニター測定 option row. The
            ' レスピレーター row of treatments occupies the line in between.
            .top += .height
            .Text1 = "特別な対応"
            .WithUnderLine = 1
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = "失禁への対応"
            .WithUnderLine = 1
        End With

        ' The first treatment box is copied to the right of the 処置内容 label kept in pc副.
        PrintCell = pc副.CellCopy(pc副, PData, 右へ)
        With PrintCell
            .FontName = Me.StrFonM
            .Text1 = "点滴の管理"
            If Me.処置内容_点滴の管理 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 270
        End With
        ' pc副 now marks 点滴の管理, so レスピレーター is copied below it in the same column.
        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "中心静脈栄養"
            If Me.処置内容_中心静脈栄養 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "透析"
            If Me.処置内容_透析 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "ストーマの処置"
            If Me.処置内容_ストーマの処置 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "酸素療法"
            If Me.処置内容_酸素療法 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 250
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "レスピレーター"
            If Me.処置内容_レスピレーター Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        ' pc副 moves to レスピレーター so モニター測定 is copied below it.
        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "気管切開の処置"
            If Me.処置内容_気管切開 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "疼痛の看護"
            If Me.処置内容_疼痛看護 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "経管栄養"
            If Me.処置内容_経管栄養 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "モニター測定（血圧、心拍、酸素飽和度等）"
            If Me.特別対応_モニター測定 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' Width 770 equals the first three treatment widths (270 + 300 + 200), so 褥瘡の処置 starts
            ' in the same column as ストーマの処置.
            .width = 770
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "褥瘡の処置"
            If Me.特別対応_褥瘡の処置 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            ' Copied below モニター測定 and keeps its 770 width for the long catheter label.
            .Text1 = "カテーテル（コンドームカテーテル、留置カテーテル等）"
            If Me.失禁対応_カテーテル Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        '心身の状態について
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .NoFrame = True
            .Text1 = "３．心身の状態に関する意見"
            .top += 20
            .height = 40
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .NoFrame = False
            ' An initial height of 150 is used for row (1), which holds the heading and the two
            ' level rows.
            .height = 150
            .width = W
        End With

        HonninCell = PrintCell

        '(1)
        PrintCell_Base = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell_Base
            .FrameBold = 5
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（１）日常生活の自立度等について"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .FontName = Me.StrFonM
            .Text1 = "・障害高齢者の日常生活自立度（寝たきり度）"
            ' The label is 700 wide, and the nine level boxes follow to its right at 120 each.
            .width = 700
        End With

        pc副 = PrintCell
        ' One array of option labels drives the row. Each label is compared and then prefixed with
        ' its box.
        Dim temStr(8) As String
        Dim temS As String
        temStr(0) = "自立"
        temStr(1) = "J1"
        temStr(2) = "J2"
        temStr(3) = "A1"
        temStr(4) = "A2"
        temStr(5) = "B1"
        temStr(6) = "B2"
        temStr(7) = "C1"
        temStr(8) = "C2"
        ' For Each walks the array in index order, so the boxes appear left to right as listed.
        For Each temS In temStr
            pc副 = pc副.CellCopy(pc副, PData, 右へ)
            With pc副
                .Text1 = temS
                ' 寝たきり度 is compared case-insensitively, so "j1" ticks J1. A Nothing field is
                ' treated as empty, so no box is ticked.
                If ("" & Me.寝たきり度).ToLower = .Text1.ToLower Then
                    .Text1 = "■" & .Text1
                Else
                    .Text1 = "□" & .Text1
                End If
                .width = 120
            End With
        Next

        ' The dementia row is copied below the 寝たきり度 label and keeps its 700 width, so its boxes
        ' start in the same column.
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .FontName = Me.StrFonM
            .Text1 = "・認知症高齢者の日常生活自立度"
        End With
        pc副 = PrintCell
        ' ReDim without Preserve clears the array before it is reused for the eight dementia
        ' levels.
        ReDim temStr(7)
        temStr(0) = "自立"
        temStr(1) = "Ⅰ"
        temStr(2) = "Ⅱa"
        temStr(3) = "Ⅱb"
        temStr(4) = "Ⅲa"
        temStr(5) = "Ⅲb"
        temStr(6) = "Ⅳ"
        temStr(7) = "M"
        For Each temS In temStr
            pc副 = pc副.CellCopy(pc副, PData, 右へ)
            With pc副
                .Text1 = temS
                ' 認知症自立度 is compared case-insensitively in the same way, and a Nothing value
                ' is likewise treated as empty.
                If ("" & Me.認知症自立度).ToLower = .Text1.ToLower Then
                    .Text1 = "■" & .Text1
                Else
                    .Text1 = "□" & .Text1
                End If
                .width = 120
            End With
        Next

        '(2)
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            ' Row (2) is 190 high: a 50 label plus three question rows of 45.
            .height = 190
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（２）認知症の中核症状（認知症以外の疾患で同様の症状を認める場合を含む）"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .FontName = Me.StrFonM
            .Text1 = "・短期記憶"
            .height = 45
            ' The question labels are 650 wide, and the answer boxes start in that column.
            .width = 650
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = "・日常の意思決定を行うための認知能力"
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = "・自分の意思の伝達能力"
        End With


        ' Answer rows are built to the right of the first question label. Each later answer row is
        ' copied below the first answer.
        PrintCell = pc副.CellCopy(pc副, PData, 右へ)
        With PrintCell
            .Text1 = "問題なし"
            If Me.短期記憶 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "問題あり"
            If Me.短期記憶 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With


        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "自立"
            If Me.認知能力 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "いくらか困難"
            If Me.認知能力 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 250
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "見守りが必要"
            If Me.認知能力 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' 見守りが必要 is 400 wide, and 判断できない, copied from it, keeps that width.
            .width = 400
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "判断できない"
            If Me.認知能力 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "伝えられる"
            If Me.伝達能力 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "いくらか困難"
            If Me.伝達能力 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 250
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "具体的要求に限られる"
            If Me.伝達能力 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "伝えられない"
            If Me.伝達能力 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        '(3)
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            ' Row (3) adds 150 to the section frame for the 50 label and two 45-high symptom rows.
            .height = 150
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（３）認知症の周辺症状（該当する項目全てチェック：認知症以外の疾患で同様の症状を認める場合を含む）"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .FontName = Me.StrFonM
            .Text1 = "無"
            If Me.問題行動_有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' 無 is indented 50 from the row's left edge, and the other (n) rows use the same
            ' indent.
            .left += 50
            .height = 45
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "有"
            If Me.問題行動_有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "幻視・幻聴"
            If Me.問題行動_幻視幻聴 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 240
        End With

        ' pc副 holds the first symptom box so the second row of symptoms lines up under it.
        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "妄想"
            If Me.問題行動_妄想 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "昼夜逆転"
            If Me.問題行動_昼夜逆転 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "暴言"
            If Me.問題行動_暴言 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "暴行"
            If Me.問題行動_暴行 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "介護への抵抗"
            If Me.問題行動_介護への抵抗 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 260
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "徘徊"
            If Me.問題行動_徘徊 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' 徘徊 is 300 wide and is the last box of the first symptom row.
            .width = 300
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "火の不始末"
            If Me.問題行動_火の不始末 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' 火の不始末 is copied below 幻視・幻聴 and takes its width of 240, so the two rows share a
            ' starting column.
            .width = 240
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "不潔行為"
            If Me.問題行動_不潔行為 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "異食行動"
            If Me.問題行動_異食行動 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "性的問題行動"
            If Me.問題行動_性的問題行動 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 240
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "その他"
            If Me.問題行動_その他 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "（" & Space(22) & "）"
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .left += 40
            ' The other-symptom text is overlaid 40 into the 22-space bracket.
            .Text1 = Me.問題行動_その他_内容
        End With

        '(4)
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            ' Row (4) adds 100 to the frame: a 50 label plus one 45-high answer row.
            .height = 100
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（４）その他の精神・神経症状"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .FontName = Me.StrFonM
            .Text1 = "無"
            If Me.精神神経症状の有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .left += 50
            .height = 45
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "有"
            If Me.精神神経症状の有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "〔症状名："
            .width = 160
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = Me.精神神経症状名
            ' The symptom name is printed as stored in a 450-wide cell, with no bracket or
            ' wrapping.
            .width = 450
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "専門医受診の有無"
            .width = 300
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "有"
            If Me.精神神経症状_受診の有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "（" & Space(21) & "）"
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .left += 40
            .Text1 = Me.精神神経症状_専門医
            ' The specialist text is overlaid inside the bracket, narrowed to 380 so it ends
            ' before the 無〕 box.
            .width = 380
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "無〕"
            ' The label includes "〕", so the value is compared with the bare "無".
            If Me.精神神経症状_受診の有無 = "無" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With

        ' The first page ends here. A fresh list starts the second page, and its first cell is
        ' placed at the top again.
        TargetPrintDataListOfLIst.Add(PData)
        ' Page two starts a fresh list. Cells from page one are kept only in the list already
        ' added to the target.
        PData = New List(Of c印刷_Cell)
        ' Created new rather than copied, so the font, alignment and position are set again below.
        PrintCell = New c印刷_Cell
        PData.Add(PrintCell)

        With PrintCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = 100
            .left = 0
            .width = W
            ' This 600-high cell is the body-state box on page two. Its frame is copied from it
            ' without later height additions.
            .height = 600
        End With

        ' HonninCell becomes page two's first cell, so section 4 is copied below the 600-high body
        ' box.
        HonninCell = PrintCell

        '(5)
        PrintCell_Base = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell_Base
            ' This frame is copied at height 600 and stays there, because nothing adds to it.
            .FrameBold = 5
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（５）身体の状態"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .FontName = Me.StrFonM
            .Text1 = "利き腕"
            ' 利き腕 starts 50 in, and the 四肢欠損 row below takes the same left edge.
            .left += 50
            .height = 45
            .width = 100
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "右"
            If Me.利き腕 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' The opening bracket goes before the box. For example, 利き腕 "右" prints as （■右.
            .Text1 = "（" & .Text1
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "左）"
            ' The label carries the closing bracket, so the value is compared with the bare "左"
            ' instead of .Text1.
            If Me.利き腕 = "左" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "身長＝"
            .width = 110
        End With

        ' Height and weight are strings printed as stored inside framed boxes, with no unit
        ' conversion.
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = Me.身長
            ' The height box is centered with a bold frame. The weight box copies that alignment.
            .FrameBold = 5
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .NoFrame = True
            .Text1 = "cm"
            .width = 60
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "体重＝"
            .width = 110
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .NoFrame = False
            .Text1 = Me.体重
            .FrameBold = 5
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .NoFrame = True
            ' Alignment returns to left here, after the centered height and weight boxes.
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = "kg"
            .width = 60
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "（過去６ヶ月間の体重の変化"
            .width = 450
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "増加"
            If Me.体重の変化 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "維持"
            If Me.体重の変化 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "減少 ）"
            ' The label includes " ）", so the value is compared with the bare "減少".
            If Me.体重の変化 = "減少" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "四肢欠損"
            If Me.身体状態_四肢欠損 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 340
            ' Body-item rows are 50 high, and the 四肢欠損 width of 340 sets the column where the 部位
            ' cells start.
            .height = 50
        End With

        ' pc副 is the body-item label column. Every following item is copied below it so the labels
        ' stay aligned.
        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "（部位："
            .width = 130
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = Space(60)
            .WithUnderLine = 1
            ' Sixty underlined spaces, 1000 wide, form the site field. The site text is overlaid
            ' on it next.
            .width = 1000
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .Text1 = Me.身体状態_四肢欠損_部位
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "）"
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "麻痺"
            If Me.身体状態_麻痺 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "右上肢"
            If Me.身体状態_麻痺_右上肢 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' 右上肢 is 140 wide, and the other three limb boxes also set 140.
            .width = 140
        End With

        ' pc在 holds the 右上肢 box so the next paralysis row starts under it, indented past the 麻痺
        ' label.
        pc在 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "（程度："
        End With
        ' Print程度 leaves PrintCell on its 重） box, so 左上肢 is copied to the right of that box.
        Print程度(PrintCell, PData, Me.身体状態_麻痺_右上肢_程度)


        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            ' An 80 gap separates the right-limb group from the left-limb group.
            .left += 80
            .Text1 = "左上肢"
            If Me.身体状態_麻痺_左上肢 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 140
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "（程度："
        End With
        Print程度(PrintCell, PData, Me.身体状態_麻痺_左上肢_程度)

        PrintCell = pc在.CellCopy(pc在, PData, 下へ)
        With PrintCell
            .Text1 = "右下肢"
            If Me.身体状態_麻痺_右下肢 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 140
        End With

        ' pc在 moves to 右下肢 so the その他 paralysis row is copied below it.
        pc在 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "（程度："
        End With
        Print程度(PrintCell, PData, Me.身体状態_麻痺_右下肢_程度)

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .left += 80
            .Text1 = "左下肢"
            If Me.身体状態_麻痺_左下肢 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 140
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "（程度："
        End With
        Print程度(PrintCell, PData, Me.身体状態_麻痺_左下肢_程度)

        PrintCell = pc在.CellCopy(pc在, PData, 下へ)
        With PrintCell
            .Text1 = "その他"
            If Me.身体状態_麻痺_その他 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 140
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "（部位："
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = Me.身体状態_麻痺_その他_部位
            ' The site text for other paralysis is shown in a 350 cell without an underline.
            .width = 350
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "程度："
            .width = 120
        End With
        Print程度(PrintCell, PData, Me.身体状態_麻痺_その他_程度)


        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "筋力の低下"
            If Me.身体状態_筋力低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' The "other" paralysis row and the lower-limb row sit under pc在, not under the 麻痺
            ' label. Copying below 麻痺 would overlap them, so the top is pushed down two rows of
            ' 50, giving 100.
            .top += 100
        End With

        pc副 = PrintCell
        ' Print部位and程度 adds the site and severity cells to the right and leaves PrintCell on the
        ' last box. pc副 keeps the row start for the next item.
        Print部位and程度(PrintCell, PData, Me.身体状態_筋力低下_部位, Me.身体状態_筋力低下_程度)

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "関節の拘縮"
            If Me.身体状態_関節拘縮 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pc副 = PrintCell
        Print部位and程度(PrintCell, PData, Me.身体状態_関節拘縮_部位, Me.身体状態_関節拘縮_程度)

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "関節の痛み"
            If Me.身体状態_関節痛み Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        pc副 = PrintCell
        Print部位and程度(PrintCell, PData, Me.身体状態_関節痛み_部位, Me.身体状態_関節痛み_程度)

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "失調・不随意運動"
            If Me.身体状態_失調付随運動 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "・上肢"
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "右"
            If Me.身体状態_失調_上肢_右 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' The side boxes are 80 wide, and right comes before left in each pair.
            .width = 80
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "左"
            If Me.身体状態_失調_上肢_左 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            ' A 120 gap comes before each body-part group.
            .left += 120
            .Text1 = "・下肢"
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "右"
            If Me.身体状態_失調_下肢_右 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "左"
            If Me.身体状態_失調_下肢_左 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .left += 120
            .Text1 = "・体幹"
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "右"
            If Me.身体状態_失調_体幹_右 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "左"
            If Me.身体状態_失調_体幹_左 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "褥瘡"
            If Me.身体状態_褥瘡 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pc副 = PrintCell
        Print部位and程度(PrintCell, PData, Me.身体状態_褥瘡_部位, Me.身体状態_褥瘡_程度)

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "その他の皮膚疾患"
            If Me.身体状態_皮膚疾患 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        ' This is the last call in the section, so the cursor it returns is not used afterward.
        Print部位and程度(PrintCell, PData, Me.身体状態_皮膚疾患_部位, Me.身体状態_皮膚疾患_程度)

        '生活機能とサービスについて
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .NoFrame = True
            .Text1 = "４．生活機能とサービスに関する意見"
            .top += 20
            .height = 40
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .NoFrame = False
            ' The section 4 frame starts at 200 for row (1): a 50 label and three option rows.
            .height = 200
            .width = W
        End With

        HonninCell = PrintCell

        '(1)
        PrintCell_Base = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell_Base
            .FrameBold = 5
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（１）移動"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            ' Labels are indented 100 and made 500 wide, so their options begin at 600 from the
            ' page-two origin.
            .left += 100
            .FontName = Me.StrFonM
            .Text1 = "屋外歩行"
            .width = 500
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "自立"
            ' Walking, wheelchair, eating, nutrition and outlook fields store the codes "1", "2"
            ' or "3", not the label text. The other single-choice fields store the label itself.
            If Me.移動_屋外歩行 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' The options are 300 and 400 wide, so the wheelchair and device rows below line up in
            ' the same columns.
            .width = 300
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "介助があればしている"
            If Me.移動_屋外歩行 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "していない"
            If Me.移動_屋外歩行 = "3" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "車いすの使用"
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "用いていない"
            If Me.移動_車いすの使用 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "主に自分で操作している"
            If Me.移動_車いすの使用 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "主に他人が操作している"
            If Me.移動_車いすの使用 = "3" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "歩行補助具・装具の使用（複数選択可）"
            ' With left 0 and a width of 500 + 100, the options still begin at 600, the same
            ' column as the two rows above whose labels start at 100.
            .left = 0
            ' Widened by 100 because this label is longer than the other movement labels.
            .width += 100
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "用いていない"
            If Me.移動_装具使用_ない Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "屋外で使用"
            If Me.移動_装具使用_屋外 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "屋内で使用"
            If Me.移動_装具使用_屋内 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        '(2)
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            ' Row (2) adds 200 to the section frame.
            .height = 200
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（２）栄養・食生活"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .left += 100
            .FontName = Me.StrFonM
            .Text1 = "食事行為"
            .width = 500
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "自立ないし何とか自分で食べられる"
            If Me.栄養_食事行為 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' 良好 is also 800 wide, so both nutrition rows share their columns.
            .width = 800
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "全面介助"
            If Me.栄養_食事行為 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "現在の栄養状態"
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "良好"
            If Me.栄養_栄養状態 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 800
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "不良"
            If Me.栄養_栄養状態 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            ' The row starts at the left edge so the long bracket placeholder fits. The text is
            ' overlaid 470 in.
            .left = 0
            ' Eighty-two spaces form the bracket, and the note is placed 470 in, past the label.
            .Text1 = "→　栄養・食生活上の留意点（" & Space(82) & "）"
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .left += 470
            .Text1 = Me.栄養_留意点
        End With


        '(3)
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .height = 200
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（３）現在あるかまたは今後発生の可能性の高い状態とその対処方針"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            ' Condition boxes are indented 50. 尿失禁 is 160 wide, and 低栄養 below it uses the same
            ' width.
            .left += 50
            .FontName = Me.StrFonM
            .Text1 = "尿失禁"
            If Me.対処方針_尿失禁 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 160
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "転倒・骨折"
            If Me.対処方針_転倒骨折 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 240
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "移動能力の低下"
            If Me.対処方針_移動能力低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "褥瘡"
            If Me.対処方針_褥瘡 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "心肺機能の低下"
            If Me.対処方針_心肺機能低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 280
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "閉じこもり"
            If Me.対処方針_閉じこもり Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 240
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "意欲低下"
            If Me.対処方針_意欲低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "徘徊"
            If Me.対処方針_徘徊 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "低栄養"
            If Me.対処方針_低栄養 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 160
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "摂食・嚥下機能低下"
            If Me.対処方針_摂食嚥下機能低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 360
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "脱水"
            If Me.対処方針_脱水 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "易感染症"
            If Me.対処方針_易感染症 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "がん等による疼痛"
            If Me.対処方針_がん等による疼痛 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "その他"
            If Me.対処方針_その他 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "（" & Space(21) & "）"
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .left += 40
            .Text1 = Me.対処方針_その他内容
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .left = 0
            ' A placeholder of 96 spaces forms the policy bracket. The text is placed 230 in, past
            ' 対処方針（.
            .Text1 = "→　対処方針（" & Space(96) & "）"
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .left += 230
            .Text1 = Me.対処方針_文章
        End With

        '(4)
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .height = 100
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（４）サービス利用による生活機能の維持・改善の見通し"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            ' The options are indented 200 and the first is 400 wide. The other two are copied to
            ' its right.
            .left += 200
            .FontName = Me.StrFonM
            .Text1 = "期待できる"
            If Me.改善の見通し = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "期待できない"
            If Me.改善の見通し = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "不明"
            If Me.改善の見通し = "3" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        '(5)
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .height = 200
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（５）医学的管理の必要性"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .FontName = Me.StrFonM
            .Text1 = "訪問診療"
            If Me.医学的管理_訪問診療 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            ' Width 440 is set only on the first box. The boxes copied from it set no width, so
            ' the grid's columns step by 440.
            .width = 440
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "訪問看護"
            If Me.医学的管理_訪問看護 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "看護職員による相談・支援"
            If Me.医学的管理_看護職員相談支援 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "訪問歯科診療"
            If Me.医学的管理_訪問歯科診療 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With


        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "訪問薬剤管理指導"
            If Me.医学的管理_訪問薬剤管理指導 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pc副 = PrintCell
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "訪問リハビリテーション"
            If Me.医学的管理_訪問リハビリ Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "短期入所療養介護"
            If Me.医学的管理_短期入所療養介護 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 右へ)
        With PrintCell
            .Text1 = "訪問歯科衛生指導"
            If Me.医学的管理_訪問歯科衛生指導 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = pc副.CellCopy(pc副, PData, 下へ)
        With PrintCell
            .Text1 = "訪問栄養食事指導"
            If Me.医学的管理_栄養食事指導 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            .Text1 = "通所リハビリテーション"
            If Me.医学的管理_通所リハ Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            .Text1 = "その他の医療系サービス"
            If Me.医学的管理_その他 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            ' Pulled back 50 so the bracket placeholder begins closer to the その他 box.
            .left += -50
            .Text1 = "（" & Space(20) & "）"
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .left += 40
            ' The other-service text is overlaid 40 into the 20-space bracket.
            .Text1 = Me.医学的管理_その他_内容
        End With

        '(6)留意事項
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            ' Row (6) adds 200 to the section frame for the label and three note rows.
            .height = 200
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（６）サービス提供時における医学的観点からの留意事項"
            .height = 50
        End With


        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        ' Only the font is set here. Print留意事項 fills in the rest of the label.
        PrintCell.FontName = Me.StrFonM
        ' pc副 keeps the first note row so the right-hand column can be started beside it.
        pc副 = PrintCell
        ' Print留意事項 leaves PrintCell on the label, so the next 下へ copy stacks the next item under
        ' it.
        Print留意事項(PrintCell, PData, "血圧", Me.介護サービス_血圧, Me.介護サービス_血圧_内容)
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        Print留意事項(PrintCell, PData, "摂食", Me.介護サービス_摂食, Me.介護サービス_摂食_内容)
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        Print留意事項(PrintCell, PData, "嚥下", Me.介護サービス_嚥下, Me.介護サービス_嚥下_内容)

        ' The right column begins from the first row's label, pushed 800 further right so it
        ' clears the left column's choices.
        PrintCell = pc副.CellCopy(pc副, PData, 右へ)
        With PrintCell
            .left += 800
        End With
        Print留意事項(PrintCell, PData, "移動", Me.介護サービス_移動, Me.介護サービス_移動_内容)
        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        Print留意事項(PrintCell, PData, "運動", Me.介護サービス_運動, Me.介護サービス_運動_内容)

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = "・その他"
            ' その他 has no choices, only a 41-space bracket with its text overlaid 40 in.
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            .Text1 = "（" & Space(41) & "）"
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .left += 40
            .Text1 = Me.介護サービス_その他
        End With


        '感染症の有無
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            ' Row (7) adds 100: a 50 label plus one 45-high answer row.
            .height = 100
            PrintCell_Base.height += .height
        End With
        HonninCell = PrintCell

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .NoFrame = True
            .Text1 = "（７）感染症の有無（有の場合は具体的に記入してください）"
            .height = 50
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .FontName = Me.StrFonM
            .Text1 = "無"
            If Me.感染症有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .left += 50
            .height = 45
            .width = 120
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            .Text1 = "有"
            If Me.感染症有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            .Text1 = "（" & Space(30) & "）"
            ' The bracket is 800 wide. The detail text is overlaid 40 in, and 不明 follows at its
            ' right.
            .width = 800
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
        With PrintCell
            .left += 40
            .Text1 = Me.感染症有無_内容
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData)
        With PrintCell
            .Text1 = "不明"
            If Me.感染症有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With


        '特記事項
        PrintCell = HonninCell.CellCopy(HonninCell, PData, 下へ)
        With PrintCell
            .NoFrame = True
            .Text1 = "５．特記すべき事項"
            .top += 20
            .height = 40
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .FontName = Me.StrFonM
            .Fontsize = 8
            ' The instruction text is 8-point, indented 50 and split over two fixed lines.
            .left += 50
            .Text1 = "　要介護認定及び介護サービス計画作成時に必要な医学的なご意見等を記載して下さい。なお、専門医等に別途意見を求め"
            .height = 40
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .Text1 = "た場合はその内容、結果も記載して下さい。（情報提供書や身体障害者申請診断書の写し等を添付していただいても結構です。）"
        End With

        PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
        With PrintCell
            .left = 0
            .NoFrame = False
            ' This framed box stands alone below the instructions and is not part of any
            ' PrintCell_Base frame.
            .FrameBold = 5
            .height = 600
        End With

        ' Notes are wrapped at width 55 and fixed at fifteen lines. The loop always creates
        ' fifteen cells, so the box layout does not depend on text length.
        pstr = m印刷処理.MakeSentence(Me.特記事項, 55, vbCrLf, False)
        ReDim Preserve pstr(15)
        For temI = 1 To 15
            ' The first line overlays the framed 600-high box itself. Each following line is
            ' stacked below the previous one at height 40, and 15 × 40 fills 600.
            If temI = 1 Then
                PrintCell = PrintCell.CellCopy(PrintCell, PData, 同位置, 1)
            Else
                PrintCell = PrintCell.CellCopy(PrintCell, PData, 下へ)
            End If
            With PrintCell
                .FontName = Me.StrFonM
                .Fontsize = 9
                .NoFrame = True
                .left = 5
                .Text1 = pstr(temI)
                .height = 40
            End With
        Next

        ' Page two is added before the footer loop, so it also gets a footer.
        TargetPrintDataListOfLIst.Add(PData)

        ' This loop visits every page in the target list, not only the two pages added by this
        ' call, so any page the caller put there earlier also gets this form's name and number
        ' footer.
        For Each tempPData In TargetPrintDataListOfLIst
            PrintFooter(tempPData)
        Next

    End Sub

    ''' <summary>
    ''' Adds the name and the creation number to one page, at a fixed position.
    ''' </summary>
    Private Sub PrintFooter(ByRef pdList As List(Of c印刷_Cell))
        Dim HonninCell As New c印刷_Cell
        ' The footer cell is created new rather than copied and added directly to the page list
        ' passed in.
        pdList.Add(HonninCell)

        With HonninCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            ' The footer name follows the same suppression setting as the body.
            .Text1 = "氏名：" & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei, 0)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            ' The footer position is absolute, so it is the same on both pages regardless of body
            ' length.
            .left = 1400
            .top = 2720
            .height = 40
            ' Each footer line is 200 wide and 40 high. The second line is copied below the first
            ' at the same size.
            .width = 200
        End With

        HonninCell = HonninCell.CellCopy(HonninCell, pdList, 下へ)

        With HonninCell
            ' The second footer line shows the creation number and the entry date, for example
            ' "No:3" and then the date.
            .Text1 = "No:" & Me.作成番号 & "　" & FCLib.fc.d日付関係.和暦YMD(Me.記入年月日, False)
        End With
    End Sub

    ''' <summary>
    ''' pCell is passed ByRef and left on the last severity box. Callers that need the row start
    ''' keep it in pc副 before calling.
    ''' </summary>
    Private Sub Print部位and程度(ByRef pCell As c印刷_Cell, ByRef pdList As List(Of c印刷_Cell), ByVal 部位Str As String, 程度Str As String)
        ' The site label is copied to the right of whatever cell the caller passes in, usually the
        ' item's box.
        pCell = pCell.CellCopy(pCell, pdList, 右へ)
        With pCell
            .Text1 = "（部位："
            .width = 130
        End With

        pCell = pCell.CellCopy(pCell, pdList, 右へ)
        With pCell
            ' Forty underlined spaces across 700 form the site field. The site text is overlaid on
            ' it next.
            .Text1 = Space(40)
            .WithUnderLine = 1
            .width = 700
        End With

        pCell = pCell.CellCopy(pCell, pdList, 同位置, 1)
        With pCell
            .Text1 = 部位Str
        End With

        pCell = pCell.CellCopy(pCell, pdList, 右へ)
        With pCell
            .Text1 = "程度："
            .width = 120
        End With
        ' Print程度 continues from the 程度： label and leaves pCell on the 重） box, which is the cell
        ' the caller gets back.
        Print程度(pCell, pdList, 程度Str)
    End Sub

    ''' <summary>
    ''' Ticks one of 軽, 中 or 重 by exact match. Any other value, including empty, leaves all three
    ''' unticked. pCell ends on the 重 box.
    ''' </summary>
    Private Sub Print程度(ByRef pCell As c印刷_Cell, ByRef pdList As List(Of c印刷_Cell), ByVal Str As String)
        ' Each of the three boxes is 80 wide and copied to the right of the previous cell.
        pCell = pCell.CellCopy(pCell, pdList, 右へ)
        With pCell
            .Text1 = "軽"
            If Str = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With

        pCell = pCell.CellCopy(pCell, pdList, 右へ)
        With pCell
            .Text1 = "中"
            If Str = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With

        pCell = pCell.CellCopy(pCell, pdList, 右へ)
        With pCell
            .Text1 = "重）"
            ' The label includes "）", so the value is compared with the bare "重".
            If Str = "重" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With
    End Sub

    ''' <summary>
    ''' pCell is ByRef, but only its properties are changed. The option cells are built from the
    ''' local pc在, so the caller's cursor stays on the label cell and the next row can be copied
    ''' directly below it.
    ''' </summary>
    Private Sub Print留意事項(ByRef pCell As c印刷_Cell, ByRef pdList As List(Of c印刷_Cell), ByVal タイトルStr As String, ByVal 有無Str As String, ByVal 内容Str As String)
        ' pc在 is local, so the option cells never reach the caller.
        Dim pc在 As c印刷_Cell
        With pCell
            .FontName = Me.StrFonM
            .Text1 = "・" & タイトルStr
            ' Every item uses the same label width of 120, so the options line up across rows.
            .width = 120
        End With

        pc在 = pCell.CellCopy(pCell, pdList, 右へ)
        With pc在
            ' Exact match on "特になし" or "あり". Other values leave both boxes unticked.
            .Text1 = "特になし"
            If 有無Str = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        pc在 = pc在.CellCopy(pc在, pdList, 右へ)
        With pc在
            .Text1 = "あり"
            If 有無Str = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        pc在 = pc在.CellCopy(pc在, pdList, 右へ)
        With pc在
            ' A bracket of 21 spaces holds the detail text, which is overlaid 40 in.
            .Text1 = "（" & Space(21) & "）"
        End With

        pc在 = pc在.CellCopy(pc在, pdList, 同位置, 1)
        With pc在
            .left += 40
            .Text1 = 内容Str
        End With
    End Sub


End Class
