' Keeps exactly one of ten service-type buttons selected, like a radio group. The constructor
' enables buttons from a state table that Get新認証番号 works on, keyed by each button's Tag, and picks
' the initial selection. Later clicks move the selection and are forwarded through the public
' サービス種別btn_Click event. 選択中サービス番号 reports the selected button's Tag.
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports log4net
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Net.Http

Public Class サービス種別ボタンController
   Private mサービス種類ボタンList() As MyButton
   Private mクリック状態ボタン As MyButton
   Public ReadOnly Property サービス種類ボタンList As MyButton()
      Get
         Return mサービス種類ボタンList
      End Get
   End Property

   Public ReadOnly Property クリック状態ボタン As MyButton
      Get
         Return mクリック状態ボタン
      End Get
   End Property

   Public Function 選択中サービス番号() As String
      ' Returns the Tag as the service number, for example "15". Returns an empty string when no
      ' button is held.
      If クリック状態ボタン Is Nothing Then Return ""
      Return クリック状態ボタン.Tag
   End Function

   ''' <summary>
   ''' Buttons arrive in a fixed order. The first one is the fallback selection when none is
   ''' enabled.
   ''' </summary>
   Public Sub New(ByVal btn訪問介護11 As MyButton, ByVal btn訪問入浴12 As MyButton, ByVal btn訪問看護13 As MyButton, ByVal btn訪問リハ14 As MyButton, ByVal btn通所介護15 As MyButton, ByVal btn通所リハ16 As MyButton, ByVal btn福祉用具17 As MyButton, ByVal btn療養管理31 As MyButton, ByVal btn認知通所72 As MyButton, ByVal btn夜間訪問71 As MyButton)
      Dim mBtnList() As MyButton = {btn訪問介護11, btn訪問入浴12, btn訪問看護13, btn訪問リハ14,
        btn通所介護15, btn通所リハ16, btn福祉用具17, btn療養管理31, btn認知通所72, btn夜間訪問71}

      Dim State = New _SS(Of Boolean)(True)
      Get新認証番号(State)
      ReDim mサービス種類ボタンList(UBound(mBtnList))
      Dim i As Integer
      For i = 0 To UBound(mBtnList)
         mサービス種類ボタンList(i) = mBtnList(i)
         AddHandler mサービス種類ボタンList(i)._MyClick, AddressOf クライアントForm_サービス種別btn_Click
         ' The last two characters of the button name pick the lightened face color, for example
         ' 11 for btn訪問介護11.
         mサービス種類ボタンList(i)._Myフォーカス_表面色 = PropIni_.SS_FaceColorの薄くした色(Mid(mサービス種類ボタンList(i).Name, Len(mサービス種類ボタンList(i).Name) - 1, 2), False)
         If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
            mサービス種類ボタンList(i).Visible = False
         End If
      Next i
      For Each btn As MyButton In mサービス種類ボタンList
         ' A button without a Tag cannot be looked up in State, so it is disabled and skipped.
         If CStr(btn.Tag) = "" Then
            Debug.Print("ボタンにTag定義なし!:" & btn.Name)
            btn.Enabled = False
            Continue For
         End If
         ' Each enabled button overwrites mクリック状態ボタン, so the last enabled button in list order
         ' becomes selected. With 11 and 13 enabled, 13 wins.
         If State(btn.Tag) Then
            btn.Enabled = True
            mクリック状態ボタン = btn
         Else
            btn.Enabled = False
         End If

         ' Button 72 comes later in the list and is enabled in this same case, so it still ends up
         ' as the initial selection.
         If CInt(btn.Tag) = 15 And State(15) = False And State(72) Then  '通所介護がOFF_認知通所がON
            btn.Enabled = True
            mクリック状態ボタン = btn
         End If
      Next
      If mクリック状態ボタン Is Nothing Then mクリック状態ボタン = mサービス種類ボタンList(0)
      mクリック状態ボタン._MyIs選択状態 = True
      mクリック状態ボタン.Refresh()
   End Sub

   Public Event サービス種別btn_Click(sender As Object, e As EventArgs)

   ''' <summary>
   ''' 選択されたサービスのボタンが押されたときの処理
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   Private Sub クライアントForm_サービス種別btn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      ' Only buttons whose state changes are repainted. The event is raised after the new
      ' selection is stored, so handlers can read クリック状態ボタン or 選択中サービス番号.
      Dim b As MyButton
      For Each b In mサービス種類ボタンList
         If sender.Equals(b) Then
            b._MyIs選択状態 = True
            b.Refresh()
            mクリック状態ボタン = b
         Else
            If b._MyIs選択状態 = True Then
               b._MyIs選択状態 = False
               b.Refresh()
            End If
         End If
      Next
      RaiseEvent サービス種別btn_Click(sender, e)
   End Sub
End Class
