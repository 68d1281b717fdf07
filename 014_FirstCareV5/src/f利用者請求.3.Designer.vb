Imports FCLib

Partial Class f利用者請求
    Inherits System.Windows.Forms.Form

    Friend WithEvents 住所 As System.Windows.Forms.GroupBox
    Friend WithEvents my郵便番号 As cMy郵便番号
    Friend WithEvents txt住所1 As System.Windows.Forms.TextBox
    Friend WithEvents hist市区町村 As MyHistoryCombo
    Friend WithEvents hist都道府県 As MyHistoryCombo
    Friend WithEvents cmb事業所情報 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents My電話番号 As MyTel
    Friend WithEvents btn右の事業所情報を反映 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt住所2 As System.Windows.Forms.TextBox
    Friend WithEvents txt名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txt介護のみ As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt介護と医療と保険外サービス As System.Windows.Forms.TextBox
    Friend WithEvents txt介護と医療 As System.Windows.Forms.TextBox
    Friend WithEvents txt医療と保険外サービス As System.Windows.Forms.TextBox
    Friend WithEvents txt医療のみ As System.Windows.Forms.TextBox
    Friend WithEvents txt介護と保険外サービス As System.Windows.Forms.TextBox
    Friend WithEvents txt保険外サービスのみ As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbl請求書領収書印刷 As System.Windows.Forms.Label
    Friend WithEvents lblタイトル設定 As System.Windows.Forms.Label
    Friend WithEvents pnlタイトル設定有無 As System.Windows.Forms.Panel
    Friend WithEvents lbタイトル設定有無 As System.Windows.Forms.Label
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents pnl対象者個別Buttons As System.Windows.Forms.Panel
    Friend WithEvents btn対象者支払方法 As System.Windows.Forms.Button
    Friend WithEvents btn対象者全解除 As System.Windows.Forms.Button
    Friend WithEvents btn対象者全選択 As System.Windows.Forms.Button
    Friend WithEvents chk領収日空欄元号印字 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl消費税_見出し As System.Windows.Forms.Label
    Friend WithEvents lbl消費税 As System.Windows.Forms.Label
    Friend WithEvents chk税区分を印刷しない As System.Windows.Forms.CheckBox
    Friend WithEvents chkご利用日を領収書にも印刷 As System.Windows.Forms.CheckBox
    Friend WithEvents chk窓付き封筒_利用者名を窓内に印字 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label

End Class
