' Declares the controls of a Windows Forms dialog for entering notes, remarks, check box and radio
' button choices, and several MyDate start/end date pairs for instruction periods, along with OK,
' Cancel and Clear buttons. Each control is declared WithEvents, so methods of the class can
' receive its events through Handles clauses. The class also holds one Shared c医療_請求_月単位情報, built
' from ("", 0) when the type is first used. Every instance of the dialog reads and writes that
' same object.
Imports FirstCareV5.c例外処理

Partial Public Class dlg療養費明細書情報
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Protected controls can be reached from classes that derive from this form, but not from
    ''' other code in the assembly.
    ''' </summary>
    Protected WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Protected WithEvents txt特記事項 As System.Windows.Forms.TextBox
    Protected WithEvents Clear_Button As System.Windows.Forms.Button
    Protected WithEvents grp高額療養費 As GroupBox
    Protected WithEvents txt備考 As TextBox
    Protected WithEvents Label26 As Label
    Protected WithEvents Label29 As Label
    Protected WithEvents Label31 As Label
    ''' <summary>
    ''' This 開始/終了 pair is kept apart from MyD指示期間_開始/終了, so the period running over from the
    ''' previous month has dates of its own.
    ''' </summary>
    Protected WithEvents MyD指示期間_前月跨ぎ_終了 As MyDate
    Protected WithEvents MyD指示期間_前月跨ぎ_開始 As MyDate
    Protected WithEvents Label30 As Label
    Protected WithEvents Label14 As Label
    Protected WithEvents Label20 As Label
    ''' <summary>
    ''' Each MyDate is one half of a 開始/終了 pair, so any change to a period needs both of its
    ''' controls.
    ''' </summary>
    Friend WithEvents MyD特別指示２_終了 As MyDate
    Friend WithEvents MyD特別指示２_開始 As MyDate
    Friend WithEvents MyD特別指示１_終了 As MyDate
    Friend WithEvents MyD特別指示１_開始 As MyDate
    Friend WithEvents MyD指示期間_終了 As MyDate
    Friend WithEvents MyD指示期間_開始 As MyDate
    Friend WithEvents Label19 As Label
    Friend WithEvents MyD指示期間2_終了 As MyDate
    Friend WithEvents MyD指示期間2_開始 As MyDate
    Friend WithEvents Label22 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents tbl指示期間 As TableLayoutPanel
    Protected WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Protected WithEvents OK_Button As System.Windows.Forms.Button
    Protected WithEvents Cancel_Button As System.Windows.Forms.Button
    ''' <summary>
    ''' Only GroupBox9 and txt特記_その他 are Public, so any code holding the form can reach them.
    ''' </summary>
    Public WithEvents GroupBox9 As GroupBox
    Public WithEvents txt特記_その他 As TextBox
    Friend WithEvents btn公費負担額編集 As Button
    Friend WithEvents lbl公費負担額編集_設定状況 As Label
    Friend WithEvents rdo基準告示第２の１に規定する疾病等の有無_3 As RadioButton
    Friend WithEvents rdo基準告示第２の１に規定する疾病等の有無_2 As RadioButton
    ''' <summary>
    ''' tbl精神指示期間 holds the 精神 date pairs, which have the same layout as the pairs in tbl指示期間.
    ''' </summary>
    Friend WithEvents tbl精神指示期間 As TableLayoutPanel
    Friend WithEvents MyD精神指示期間1_終了 As MyDate
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents MyD精神指示期間1_開始 As MyDate
    Friend WithEvents MyD精神指示期間2_開始 As MyDate
    Friend WithEvents MyD精神指示期間2_終了 As MyDate
    Friend WithEvents Label36 As Label
    Friend WithEvents MyD精神特別指示1_開始 As MyDate
    Friend WithEvents MyD精神特別指示1_終了 As MyDate
    Friend WithEvents MyD精神特別指示2_開始 As MyDate
    Friend WithEvents MyD精神特別指示2_終了 As MyDate
    Friend WithEvents Label35 As Label
    Friend WithEvents Label37 As Label
    ''' <summary>
    ''' The five 特記 check boxes are separate fields, so each one is read on its own.
    ''' </summary>
    Friend WithEvents chk特記_30区オ As CheckBox
    Friend WithEvents chk特記_29区エ As CheckBox
    Friend WithEvents chk特記_28区ウ As CheckBox
    Friend WithEvents chk特記_27区イ As CheckBox
    Friend WithEvents chk特記_26区ア As CheckBox
    Friend WithEvents MyD精神指示期間_前月跨ぎ_終了 As MyDate
    Friend WithEvents Label39 As Label
    Friend WithEvents MyD精神指示期間_前月跨ぎ_開始 As MyDate
    Friend WithEvents Label38 As Label
    Friend WithEvents btn疾病コード一覧 As Button
    Friend WithEvents txt心身の状態 As TextBox
    Friend WithEvents txt該当する疾病等 As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents pnl特記注釈 As Panel
    Friend WithEvents lbl特記10 As Label
    Friend WithEvents lbl特記9 As Label
    Friend WithEvents lbl特記8 As Label
    Friend WithEvents lbl特記7 As Label
    ''' <summary>
    ''' pnl特記_GAF holds the GAF value, its date and the two GAF check boxes, so they can be shown or
    ''' hidden as one group.
    ''' </summary>
    Friend WithEvents pnl特記_GAF As Panel
    Friend WithEvents Label45 As Label
    Friend WithEvents txt特記事項１０_GAF判定値 As TextBox
    Friend WithEvents lblGAF判定日 As Label
    Protected WithEvents MyD特記事項１０_GAF判定日 As MyDate
    Friend WithEvents chk特記事項１０_GAF As CheckBox
    Friend WithEvents lblGAF判定値 As Label
    Friend WithEvents chk特記事項１０_GAF家族への訪問 As CheckBox

    ''' <summary>
    ''' その月の請求情報
    ''' </summary>
    Public Shared d月単位Data As New c医療_請求_月単位情報("", 0)
End Class
