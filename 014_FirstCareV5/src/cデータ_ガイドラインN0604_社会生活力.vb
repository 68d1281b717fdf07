''' <summary>
''' Holds the answers for one assessment-guideline section as public string fields and turns them
''' into positioned print cells. A new record is created through the interface methods, which copy
''' the user key, name and registration number from a parent base record. Printガイドライン builds a fresh
''' cell list. It combines care-certification items 5-1 to 5-6, read from the survey record passed
''' in, with this record's own items 5-7 to 5-9 and its help tables. It then adds a social-activity
''' frame, an emergency-contact block and special notes. The finished list is appended to
''' m印刷処理.PrintDataListOfList.
''' </summary>
Public Class cデータ_ガイドラインN0604_社会生活力
   Inherits Abstractデータ_アセスメント_ガイドライン
   Implements Iデータ_計画書系_新規_複写_関連データ有

   ''' <summary>
   ''' Each H and K item has four columns in the order 家族, サービス, 希望, 要援助. Printガイドライン passes them
   ''' after the row label to Printガイドライン要援助目欄. H1 to H4 form the first table and K1 to K10 the
   ''' second.
   ''' </summary>
   Public H1_金銭管理_家族 As String
   Public H1_金銭管理_サービス As String
   Public H1_金銭管理_希望 As String
   Public H1_金銭管理_要援助 As String
   Public H2_買い物_家族 As String
   Public H2_買い物_サービス As String
   Public H2_買い物_希望 As String
   Public H2_買い物_要援助 As String
   Public H3_調理_家族 As String
   Public H3_調理_サービス As String
   Public H3_調理_希望 As String
   Public H3_調理_要援助 As String
   Public H4_準備後始末_家族 As String
   Public H4_準備後始末_サービス As String
   Public H4_準備後始末_希望 As String
   Public H4_準備後始末_要援助 As String

   Public K1_相談助言_家族 As String
   Public K1_相談助言_サービス As String
   Public K1_相談助言_希望 As String
   Public K1_相談助言_要援助 As String
   Public K2_書類代行_家族 As String
   Public K2_書類代行_サービス As String
   Public K2_書類代行_希望 As String
   Public K2_書類代行_要援助 As String
   Public K3_余暇活動_家族 As String
   Public K3_余暇活動_サービス As String
   Public K3_余暇活動_希望 As String
   Public K3_余暇活動_要援助 As String
   Public K4_移送外出_家族 As String
   Public K4_移送外出_サービス As String
   Public K4_移送外出_希望 As String
   Public K4_移送外出_要援助 As String
   Public K5_代読代筆_家族 As String
   Public K5_代読代筆_サービス As String
   Public K5_代読代筆_希望 As String
   Public K5_代読代筆_要援助 As String
   Public K6_話し相手_家族 As String
   Public K6_話し相手_サービス As String
   Public K6_話し相手_希望 As String
   Public K6_話し相手_要援助 As String
   Public K7_安否確認_家族 As String
   Public K7_安否確認_サービス As String
   Public K7_安否確認_希望 As String
   Public K7_安否確認_要援助 As String
   Public K8_緊急連絡_家族 As String
   Public K8_緊急連絡_サービス As String
   Public K8_緊急連絡_希望 As String
   Public K8_緊急連絡_要援助 As String
   Public K9_家族連絡_家族 As String
   Public K9_家族連絡_サービス As String
   Public K9_家族連絡_希望 As String
   Public K9_家族連絡_要援助 As String
   Public K10_社会活動_家族 As String
   Public K10_社会活動_サービス As String
   Public K10_社会活動_希望 As String
   Public K10_社会活動_要援助 As String

   ''' <summary>
   ''' Printing compares each of the three 交流 values with "あり" and "なし". Any other value, including
   ''' Nothing, leaves both boxes as □.
   ''' </summary>
   Public 家族等近親者との交流 As String
   Public 地域近隣との交流 As String
   Public 友人知人との交流 As String
   Public 家族等近親者との交流_内容 As String
   Public 地域近隣との交流_内容 As String
   Public 友人知人との交流_内容 As String

   ''' <summary>
   ''' Printing splits this text with m印刷処理.MakeSentence using 20 and vbCrLf. It then prints only
   ''' elements 1 to 3 of the result.
   ''' </summary>
   Public 緊急連絡見守りの方法 As String

   Public 特記_社会生活力 As String

   ''' <summary>
   ''' These three are printed as items 5-7 to 5-9 next to items 5-1 to 5-6, which come from the
   ''' survey record rather than from this class.
   ''' </summary>
   Public N5_7_電話 As String
   Public N5_8_日中の活動 As String
   Public N5_9_生活不活発化 As String

   ''' <summary>
   ''' Returns a blank instance of this class, built through the default constructor.
   ''' </summary>
   Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
      Return New cデータ_ガイドラインN0604_社会生活力
   End Function
   ''' <summary>
   ''' ParentData must be a cデータ_ガイドライン00_基準, because CType throws InvalidCastException for any
   ''' other type.
   ''' </summary>
   Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
      With CType(ParentData, cデータ_ガイドライン00_基準)
         FK_利用者 = .FK_利用者
         氏名 = .氏名
         登録seq番号 = .登録seq番号
      End With
   End Sub

   ''' <summary>
   ''' Me.GetType gives the runtime type, so a derived class would report its own type here.
   ''' </summary>
   Public Overrides Function GetDataClassType() As Type
      Return Me.GetType
   End Function

   ''' <summary>
   ''' Uses no item list and binds the record to its fixed table name.
   ''' </summary>
   Public Sub New()
      MyClass.New(Nothing, "T_アセスメント_ガイドライン0604_社会生活力")
   End Sub
   Public Sub New(itemList As List(Of cItemData), tblName As String)
      MyBase.New(itemList, tblName)
   End Sub

   ''' <summary>
   ''' Because pdList is ByRef and replaced at once, the caller gets the new list, whatever it
   ''' passed in. Cells are chained with CellCopy, each one placed relative to the cell it was
   ''' copied from. imidas and imidas2 carry vertical positions returned by the helper calls into
   ''' later blocks.
   ''' </summary>
   Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), printWidth As Short, grayColor As Color, arg基準データ As cデータ_ガイドライン00_基準, argデータ_認定調査 As cデータ_利用者情報_認定調査票)
      pdList = New List(Of c印刷_Cell)
      Dim cellArray(,) As String
      Dim itemArray() As mガイドライン_印刷.cPrint要介護認定項目欄
      Dim basePrintCell As New c印刷_Cell
      Dim superObjectColCell_1, detailCell2 As c印刷_Cell
      Dim bunkatuArray(0) As String
      Dim imidas As Integer
      Dim imidas2 As Integer
      basePrintCell = New c印刷_Cell
      pdList.Add(basePrintCell)
      With basePrintCell
         .FontName = "ＭＳ ゴシック"
         .Fontsize = 11
         .FontBold = False
         .Text1 = "●６-⑤社会生活（への適応）力"
         .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
         .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
         .NoFrame = True

         .left = 0
         .top = 50
         .height = 50
         .width = 780
      End With
      ' Both variables start on the title cell. detailCell2 is the anchor for the label copied to
      ' its right below.
      superObjectColCell_1 = basePrintCell
      detailCell2 = basePrintCell


      With argデータ_認定調査
         itemArray = {New mガイドライン_印刷.cPrint要介護認定項目欄("5-1", "薬の内服", .K5_1_薬の内服, 3),
                  New mガイドライン_印刷.cPrint要介護認定項目欄("5-2", "金銭の管理", .K5_2_金銭の管理, 3),
                  New mガイドライン_印刷.cPrint要介護認定項目欄("5-3", "日常の意思決定", .K5_3_日常の意思決定, 4),
                               New mガイドライン_印刷.cPrint要介護認定項目欄("5-4", "集団への不適応", .K5_4_集団への不適応, 3),
                               New mガイドライン_印刷.cPrint要介護認定項目欄("5-5", "買い物", .K5_5_買い物, 4),
                               New mガイドライン_印刷.cPrint要介護認定項目欄("5-6", "簡単な調理", .K5_6_簡単な調理, 4),
                               New mガイドライン_印刷.cPrint要介護認定項目欄("5-7", "電話の利用", Me.N5_7_電話, 3),
                               New mガイドライン_印刷.cPrint要介護認定項目欄("5-8", "日中の活動（生活）状況等", Me.N5_8_日中の活動, 3),
                               New mガイドライン_印刷.cPrint要介護認定項目欄("5-9", "家族・居住環境、社会参加の状況" & vbCr & "などの変化", Me.N5_9_生活不活発化, 2)}
      End With


      ' imidas comes back from this call and later sets the top of the social-activity frame.
      mガイドライン_印刷.Printガイドライン要介護認定項目欄(pdList, basePrintCell, itemArray, 90, 480, 140, 3, imidas)

      ' Copies the title cell to the right and shifts it 80 down and 40 right, with a smaller
      ' font, to print the label for section 6-⑥.
      basePrintCell = detailCell2.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
      With basePrintCell
         .top += 80
         .left += 40
         .Fontsize = 7
         .Text1 = "6-⑥医療・健康関係へ"
      End With
      superObjectColCell_1 = basePrintCell
      ' The col2Right chain draws a connector of line cells (AttrLine). A height of 0 makes a
      ' horizontal segment and a width of 0 a vertical one, each segment placed from the previous
      ' one.
      Dim col2Right As c印刷_Cell = basePrintCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

      With col2Right
         .AttrLine = True
         .left -= 100
         .top += 25

         .width = 100
         .height = 0
      End With

      col2Right = col2Right.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
      With col2Right
         .top += 80
      End With
      col2Right = col2Right.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
      With col2Right
         .top += 30
         .left += 50
      End With

      col2Right = col2Right.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
      With col2Right
         .height = 290
         .width = 0
      End With

      col2Right = col2Right.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
      With col2Right
         .height = 0
         .width = 25
         ' Subtracting the width moves the segment left so that its right end stays at the copied
         ' position.
         .left -= .width
      End With

      col2Right = col2Right.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
      With col2Right
         .top -= 45
         .height = 90
         .width = 0
      End With

      Dim detailCell As c印刷_Cell = col2Right.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
      With detailCell
         .height = 0
         .width = 25
         .left -= .width
      End With

      col2Right = col2Right.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
      With col2Right
         .height = 0
         .width = 25
         .left -= .width
      End With
      col2Right = col2Right.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
      With col2Right
         .top += 180
         .height = 0
         .width = 25
      End With

      ' Keeps this segment so that a second branch can start from it at the copy further down.
      detailCell = col2Right
      col2Right = col2Right.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
      With col2Right
         .height = 90
         .width = 0
      End With

      col2Right = col2Right.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
      With col2Right
         .height = 0
         .width = 25
         .left -= .width
      End With

      col2Right = detailCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
      With col2Right
         .top += 20
         .height = 0
         .width = 75
      End With

      ' The label cell, moved 30 down, anchors the first help table. imidas2 comes back from that
      ' call.
      basePrintCell = basePrintCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
      With basePrintCell
         .top += 30
      End With
      mガイドライン_印刷.Printガイドライン要援助目欄(pdList, basePrintCell, 120, {"6-⑤5-2、", "5-5～5-6関係"}, New String(,) {{"金銭管理", Me.H1_金銭管理_家族, Me.H1_金銭管理_サービス, Me.H1_金銭管理_希望, Me.H1_金銭管理_要援助},
                                                           {"買い物", Me.H2_買い物_家族, Me.H2_買い物_サービス, Me.H2_買い物_希望, Me.H2_買い物_要援助},
                                                           {"調理", Me.H3_調理_家族, Me.H3_調理_サービス, Me.H3_調理_希望, Me.H3_調理_要援助},
                                                           {"準備・後始末", Me.H4_準備後始末_家族, Me.H4_準備後始末_サービス, Me.H4_準備後始末_希望, Me.H4_準備後始末_要援助}}, imidas2)
      ' The second table starts at the position returned by the first. The second call overwrites
      ' imidas2 again, and that value later places the special notes.
      superObjectColCell_1 = superObjectColCell_1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
      superObjectColCell_1.top = imidas2

      mガイドライン_印刷.Printガイドライン要援助目欄(pdList, superObjectColCell_1, 120, {"6-⑤5-7～", "5-8関係"}, New String(,) {
                                  {"定期的な" & vbCr & "相談・助言", Me.K1_相談助言_家族, Me.K1_相談助言_サービス, Me.K1_相談助言_希望, Me.K1_相談助言_要援助},
                                  {"各種書類" & vbCr & "作成代行", Me.K2_書類代行_家族, Me.K2_書類代行_サービス, Me.K2_書類代行_希望, Me.K2_書類代行_要援助},
                                  {"余暇活動支援", Me.K3_余暇活動_家族, Me.K3_余暇活動_サービス, Me.K3_余暇活動_希望, Me.K3_余暇活動_要援助},
                                  {"移送・外出" & vbCr & "介助", Me.K4_移送外出_家族, Me.K4_移送外出_サービス, Me.K4_移送外出_希望, Me.K4_移送外出_要援助},
                                  {"代読・代筆", Me.K5_代読代筆_家族, Me.K5_代読代筆_サービス, Me.K5_代読代筆_希望, Me.K5_代読代筆_要援助},
                                  {"話し相手", Me.K6_話し相手_家族, Me.K6_話し相手_サービス, Me.K6_話し相手_希望, Me.K6_話し相手_要援助},
                                  {"安否確認", Me.K7_安否確認_家族, Me.K7_安否確認_サービス, Me.K7_安否確認_希望, Me.K7_安否確認_要援助},
                                  {"緊急連絡手段" & vbCr & "の確保", Me.K8_緊急連絡_家族, Me.K8_緊急連絡_サービス, Me.K8_緊急連絡_希望, Me.K8_緊急連絡_要援助},
                                  {"家族連絡の" & vbCr & "確保", Me.K9_家族連絡_家族, Me.K9_家族連絡_サービス, Me.K9_家族連絡_希望, Me.K9_家族連絡_要援助},
                                  {"社会活動の" & vbCr & "支援", Me.K10_社会活動_家族, Me.K10_社会活動_サービス, Me.K10_社会活動_希望, Me.K10_社会活動_要援助}}, imidas2)

      ' The frame is 720 by 360, 30 below imidas, and imidas becomes its bottom. For example, if
      ' imidas is 600, the frame spans 630 to 990 and the emergency block starts at 1020.
      basePrintCell = basePrintCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
      With basePrintCell
         .NoFrame = False
         .top = imidas + 30
         .left = 0
         .width = 720
         .height = 360
         imidas = .top + .height
      End With
      basePrintCell = basePrintCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
      With basePrintCell
         .Fontsize = 8
         .NoFrame = False
         .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
         .Text1 = "<社会活動の状況（6-⑤5-8,5-9関係）>"
         .height = 50
      End With

      cellArray = New String(,) {
               {"ア．家族等近親者との交流", 家族等近親者との交流, 家族等近親者との交流_内容},
               {"イ．地域近隣との交流", 地域近隣との交流, 地域近隣との交流_内容},
               {"ウ．友人知人との交流", 友人知人との交流, 友人知人との交流_内容}}
      ' One row per contact type, each with a label, an あり box, a parenthesised content area and a
      ' なし box. From the second row on, top is pushed down by one extra row height.
      For counter As Integer = 0 To 2
         basePrintCell = basePrintCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
         With basePrintCell
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = cellArray(counter, 0)
            .width = 300
            If counter > 0 Then
               .top += .height
            End If
         End With
         superObjectColCell_1 = basePrintCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
         With superObjectColCell_1
            .left += 40

            If cellArray(counter, 1) = "あり" Then
               .Text1 = "■"
            Else
               .Text1 = "□"
            End If
            .Text1 &= "あり"
            .width = 100
         End With

         superObjectColCell_1 = superObjectColCell_1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
         With superObjectColCell_1
            ' Twenty-four spaces keep the parentheses open. The content is drawn over them by a
            ' same-position copy moved 50 right.
            .Text1 = "（" & Space(24) & "）"
            .width = 400
         End With

         detailCell2 = superObjectColCell_1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
         With detailCell2
            .left += 50
            .Text1 = cellArray(counter, 2)
         End With

         superObjectColCell_1 = superObjectColCell_1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
         With superObjectColCell_1
            If cellArray(counter, 1) = "なし" Then
               .Text1 = "■"
            Else
               .Text1 = "□"
            End If
            .Text1 &= "なし"
            .width = 100
         End With
      Next

      ' A new cell rather than a copy, so it takes none of the previous cell's settings.
      basePrintCell = New c印刷_Cell
      pdList.Add(basePrintCell)
      With basePrintCell
         .FontName = "ＭＳ ゴシック"
         .Fontsize = 8
         .top = imidas + 30
         .height = 120
         .width = 200
         .Text1 = "緊急連絡・"
         .Text2 = "見守りの方法"
      End With

      ' 720 − 200 gives 520, so the label and text cells together span the 720 frame width.
      detailCell2 = basePrintCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
      With detailCell2
         .width = 720 - basePrintCell.width
      End With

      bunkatuArray = m印刷処理.MakeSentence(Me.緊急連絡見守りの方法, 20, vbCrLf, False)
      ' ReDim Preserve to index 3 makes indices 1 to 3 exist even when fewer pieces come back,
      ' leaving them Nothing. Any further pieces are dropped.
      ReDim Preserve bunkatuArray(3)
      ' The first text line shares the cell's position and the next two are copied downward, each
      ' 40 high.
      For counter As Integer = 1 To 3
         If counter = 1 Then
            detailCell2 = detailCell2.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
         Else
            detailCell2 = detailCell2.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
         End If
         With detailCell2
            .NoFrame = True
            .Fontsize = 7
            .Text1 = bunkatuArray(counter)
            .height = 40
         End With
      Next

      ' The special notes go 50 below the bottom returned by the second help table.
      basePrintCell = New c印刷_Cell
      pdList.Add(basePrintCell)
      With basePrintCell
         .top = imidas2 + 50
      End With

      mガイドライン_印刷.Printガイドライン特記(pdList, basePrintCell, 特記_社会生活力, 15, 50, 600, 1700, 0)
      ' Each call appends one more cell list to the shared list.
      m印刷処理.PrintDataListOfList.Add(pdList)
   End Sub

End Class
