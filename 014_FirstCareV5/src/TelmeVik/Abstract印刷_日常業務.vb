' Base for daily-business print screens that connects the inherited print flow to a
' subclass-supplied dialog with an own-office combo box. Construction runs the load setup, which
' fills the combo and preselects the office matching the current mode. Subclasses read the chosen
' office name through a protected property.
Imports FirstCareV5
Imports FCLib
Imports FCLib.GUI
Imports FCLib.Log
Imports FCLib.Crypt



  ''' <summary>
  ''' 日常業務用印刷ダイアログ
  ''' </summary>
  Public MustInherit Class Abstract印刷_日常業務
    Inherits Abstract印刷_ダイアログ


#Region " 抽象プロパティ "
    Protected MustOverride ReadOnly Property Dlg印刷ダイアログ_日常業務() As AbstractDlg印刷_日常業務

    ''' <summary>
    ''' Satisfies the base class's dialog lookup with the subclass's daily-business dialog.
    ''' </summary>
    Protected Overrides ReadOnly Property Dlg印刷() As AbstractDlg印刷_ダイアログ
      Get
        Return Me.Dlg印刷ダイアログ_日常業務
      End Get
    End Property
#End Region

#Region " Controlの設定 "

    Public Sub New(ByVal ParentFom As System.Windows.Forms.Form)
      MyBase.New(ParentFom)
      ' The office a printer called without its dialog prints is the one the dialog would preset.
      InvokeLoad時Controlセット()
    End Sub

    Protected Overrides Sub InvokeLoad時Controlセット()
      MyBase.InvokeLoad時Controlセット()
      With Me.Dlg印刷ダイアログ_日常業務
        .MyComboBox自社事業所名称リスト1._InitCombo_認証適用後()

        ' Select Case True takes the first check that holds, so home care support mode wins over
        ' residence mode.
        Select Case True
          Case fc.Is居宅支援モード()
            .MyComboBox自社事業所名称リスト1.SelectedIndex居宅介護支援()
          Case fc.Is居住モード()

            .MyComboBox自社事業所名称リスト1.SelectedIndex住宅()

          Case Else
            .MyComboBox自社事業所名称リスト1.SelectedIndex提供サービス()
        End Select

      End With
    End Sub
#End Region


#Region " Protected Method"
    Protected ReadOnly Property GetSelected事業所名称() As String
      Get
        Return Me.Dlg印刷ダイアログ_日常業務.MyComboBox自社事業所名称リスト1._GetSelected事業所名称()
      End Get
    End Property
#End Region


  End Class
