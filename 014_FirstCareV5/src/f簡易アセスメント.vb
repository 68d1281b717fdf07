' Keeps a vertical stack of three group boxes (主訴 above 間取り above 生活実態その他) sized to the
' TransTextbox inside each. Each SizeChanged handler resizes its own group box to end 5 pixels
' below its text box. It then moves every box beneath it so that each one starts 5 pixels below
' the box above. A change higher in the stack shifts the lower boxes without resizing them,
' because each box's height follows only its own text box.
Partial Public Class f簡易アセスメント
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bottom group box of the stack. Both handlers above it set its Top, and only
    ''' ttb生活実態その他_SizeChanged sets its Height.
    ''' </summary>
    Friend WithEvents gb生活実態その他 As System.Windows.Forms.GroupBox
    Friend WithEvents ttb生活実態その他 As FirstCareV5.TransTextbox
    Friend WithEvents gb間取り As System.Windows.Forms.GroupBox
    Friend WithEvents ttb住居の間取り As TransTextbox
    ''' <summary>
    ''' Top group box of the stack. Only its Height changes here, and its Top stays where it is.
    ''' </summary>
    Friend WithEvents gb主訴 As System.Windows.Forms.GroupBox
    Friend WithEvents ttb主訴 As TransTextbox
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Panel120 As System.Windows.Forms.Panel
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Friend WithEvents Panel40 As System.Windows.Forms.Panel
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents Panel44 As System.Windows.Forms.Panel
    Friend WithEvents Panel45 As System.Windows.Forms.Panel
    Friend WithEvents Panel46 As System.Windows.Forms.Panel
    Friend WithEvents Panel47 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents 緊急_携帯TEL As FirstCareV5.MyTel
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents 支援事業所_郵便番号 As FirstCareV5.cMy郵便番号
    Friend WithEvents 支援事業所_住所 As System.Windows.Forms.TextBox
    Friend WithEvents 支援事業所_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents 支援事業所_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents cmb支援事業所名 As System.Windows.Forms.ComboBox
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents 支援事業所_TEL As FirstCareV5.MyTel
    Friend WithEvents 支援事業所_FAX As FirstCareV5.MyTel
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents cmb担当ケアマネ As FirstCareV5.MyHistoryCombo
    Friend WithEvents btn取得_支援事業所 As System.Windows.Forms.Button
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents cmb包括支援センター As System.Windows.Forms.ComboBox
    Friend WithEvents chk精神症状_妄想 As System.Windows.Forms.CheckBox
    Friend WithEvents chk精神状態_幻覚 As System.Windows.Forms.CheckBox
    Friend WithEvents chk精神状態_興奮 As System.Windows.Forms.CheckBox
    Friend WithEvents chk精神状態_せん妄 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb作成者 As FirstCareV5.MyHistoryCombo
    Friend WithEvents cmb受付対応者 As FirstCareV5.MyHistoryCombo
    Friend WithEvents gp業務モード制御 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo標準アセスメント_表示モード制御_提供 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo標準アセスメント_表示モード制御_支援 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo標準アセスメント_表示モード制御_共通 As System.Windows.Forms.RadioButton
    Friend WithEvents Label169 As System.Windows.Forms.Label

    ''' <summary>
    ''' Example: with ttb主訴.Top 20 and Height 60, gb主訴.Height becomes 85. If gb主訴.Top is 100,
    ''' gb間取り.Top becomes 190, and gb生活実態その他 is placed 5 pixels below gb間取り's new bottom.
    ''' </summary>
    Private Sub ttb主訴_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttb主訴.SizeChanged
        gb主訴.Height = ttb主訴.Top + ttb主訴.Height + 5
        ' gb間取り must move before the next line reads its Top. Otherwise gb生活実態その他 would be placed
        ' against gb間取り's old position.
        gb間取り.Top = gb主訴.Top + gb主訴.Height + 5
        gb生活実態その他.Top = gb間取り.Top + gb間取り.Height + 5
    End Sub

    ''' <summary>
    ''' Only the box below 間取り is moved, so gb主訴 keeps its size and position.
    ''' </summary>
    Private Sub ttb住居の間取り_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttb住居の間取り.SizeChanged
        gb間取り.Height = ttb住居の間取り.Top + ttb住居の間取り.Height + 5
        gb生活実態その他.Top = gb間取り.Top + gb間取り.Height + 5
    End Sub

    Private Sub ttb生活実態その他_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttb生活実態その他.SizeChanged
        ' This is the last box in the stack, so nothing below it needs to move.
        gb生活実態その他.Height = ttb生活実態その他.Top + ttb生活実態その他.Height + 5
    End Sub
End Class
