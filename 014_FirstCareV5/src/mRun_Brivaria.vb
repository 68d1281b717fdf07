' Holds the screen routing used when the Brivaria variant is active. Makeタブ_Brivaria adjusts the
' list of tab sheets shown under a major tab button. DispatchPage_Brivaria picks the screen class
' for a major tab, minor tab sheet and page index, and hands a new instance to Dispatchクライアント. The
' nested Select blocks read MajorNo, MinorNo and PageNo as well as the parameters, and some
' branches rewrite PageNo before choosing a screen.
Imports FCLib
Friend Module mRun_Brivaria

    ''' <summary>
    ''' Page numbers 10 to 14 sit above the ordinary day-service page indices 0 to 4, so the H27
    ''' screens can share one Select without clashing with the older layout.
    ''' </summary>
    Public Const PageNo_通所介護計画書H27_計画書 As Integer = 10
    Public Const PageNo_通所介護計画書H27_機能訓練 As Integer = 11
    Public Const PageNo_通所介護計画書H27_計画書評価 As Integer = 12
    Public Const PageNo_通所介護計画書H27_機能訓練評価 As Integer = 13
    Public Const PageNo_通所介護計画書H27_旧方式切り替え As Integer = 14
    Public Const PageNo_通所介護計画書H27_切り替え As Integer = 4

    ''' <summary>
    ''' Returns a new array built from the incoming tabs, adding one extra sheet under the
    ''' daily-work button and leaving the caller's array unchanged.
    ''' </summary>
    Public Function Makeタブ_Brivaria(ByVal iMajorNo As en.タブボタン_番号, ByVal i元のタブシートList As cタブシート_定義()) As cタブシート_定義()
        ' A Nothing input is treated as an empty tab list, so callers get an array back instead of
        ' an exception.
        If i元のタブシートList Is Nothing Then i元のタブシートList = New cタブシート_定義() {}

        ' The List constructor copies the elements, so the Add below does not change the caller's
        ' array.
        Dim oタブシートList As New List(Of cタブシート_定義)(i元のタブシートList)

        If iMajorNo = en.タブボタン_番号.日常業務 Then
            ' The new sheet goes after every existing tab, so it is always the last sheet under
            ' the daily-work button.
            oタブシートList.Add(New cタブシート_定義(en.タブシート_番号.日常業務_リスク改善管理, "リスク改善管理", False))
        End If

        Return oタブシートList.ToArray
    End Function

    ''' <summary>
    ''' Each combination that matches constructs a fresh screen object and passes it to
    ''' Dispatchクライアント. A combination with no matching Case dispatches nothing, unless that level
    ''' has a Case Else, which shows the numbers in a message box.
    ''' </summary>
    Public Sub DispatchPage_Brivaria(ByVal iMajorNo As en.タブボタン_番号, ByVal iMinorNo As en.タブシート_番号, ByVal iPageNo As Integer)
        Select Case iMajorNo
            Case en.タブボタン_番号.利用者情報
                Select Case MinorNo
                    Case en.タブシート_番号.利用者情報_認定調査 : Dispatchクライアント(New c利用者情報_認定調査票)
                    Case en.タブシート_番号.利用者情報_注意事項 : Dispatchクライアント(New c利用者_注意事項)
                End Select

            Case en.タブボタン_番号.アセスメント
                Select Case iMinorNo
                    Case en.タブシート_番号.アセスメント_TOP : Dispatchクライアント(New cアセスメント_TOP画面)
                    Case en.タブシート_番号.アセスメント_簡易 : Dispatchクライアント(New c簡易アセスメント)
                    Case en.タブシート_番号.アセスメント_ガイドライン
                        ' Pages 10 to 13 have no Case here, so those indices open no screen, and
                        ' index 14 goes to the summary sheet.
                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New cガイドライン01_フェースシート)
                            Case 1 : Dispatchクライアント(New cガイドライン02_家族状況)
                            Case 2 : Dispatchクライアント(New cガイドライン03_サービス利用)
                            Case 3 : Dispatchクライアント(New cガイドライン04_住居の状況)
                            Case 4 : Dispatchクライアント(New cガイドライン05_健康状態)
                            Case 5 : Dispatchクライアント(New cガイドラインN0601_基本動作)
                            Case 6 : Dispatchクライアント(New cガイドラインN0602_生活機能)
                            Case 7 : Dispatchクライアント(New cガイドラインN0603_認知精神)
                            Case 8 : Dispatchクライアント(New cガイドラインN0604_社会生活力)
                            Case 9 : Dispatchクライアント(New cガイドラインN0605_医療健康)
                            Case 14 : Dispatchクライアント(New cガイドライン07_全体のまとめ)
                            Case 15 : Dispatchクライアント(New cガイドライン08_一日の予定)
                        End Select
                    Case en.タブシート_番号.アセスメント_包括的自立支援
                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New c包括的自立支援プログラム_在宅の検討)
                            Case 1 : Dispatchクライアント(New c包括的自立支援プログラム_ケアチェック表1)
                            Case 2 : Dispatchクライアント(New c包括的自立支援プログラム_ケアチェック表2)
                            Case 3 : Dispatchクライアント(New c包括的自立支援プログラム_ケアチェック表3)
                            Case 4 : Dispatchクライアント(New c包括的自立支援プログラム_ケアチェック表4)
                            Case 5 : Dispatchクライアント(New c包括的自立支援プログラム_ケアチェック表5)
                            Case 6 : Dispatchクライアント(New c包括的自立支援プログラム_ケアチェック表6)
                            Case 7 : Dispatchクライアント(New c包括的自立支援プログラム_ケアチェック表7)
                        End Select

                    Case en.タブシート_番号.アセスメント_一覧 : Dispatchクライアント(New cアセスメント_一覧表示)

                    ' Unknown assessment sheets report both numbers and, in debug builds, Stop
                    ' breaks into the debugger so the missing route can be seen.
                    Case Else
                        MsgBox("MajorNo(" & CType(MajorNo, Integer) & ") ?MinorNo(" & CType(MinorNo, Integer) & ")")
                        If fc._IsDebug() Then Stop
                End Select

            Case en.タブボタン_番号.居宅サービス計画
                Select Case MinorNo
                    Case en.タブシート_番号.居宅サービス計画書_TOP : Dispatchクライアント(New cサービス計画_TOP画面)
                    Case en.タブシート_番号.居宅サービス計画書_基本調査 : Dispatchクライアント(New cサービス計画_基本調査票)
                    Case en.タブシート_番号.居宅サービス計画書_居宅計画書

                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New c計画書_計画書1)
                            Case 1 : Dispatchクライアント(New c計画書_課題整理総括表)
                            Case 2 : Dispatchクライアント(New c計画書_計画書2)
                            Case 3 : Dispatchクライアント(New c計画書_居宅_計画書3)
                            Case 4 : Dispatchクライアント(New c計画書_サービス担当者会議)
                            Case 5 : Dispatchクライアント(New c計画書_照会内容)
                            Case 6 : Dispatchクライアント(New c計画書_モニタリング評価)

                            Case 7 : Dispatchクライアント(New c計画書_評価表)
                        End Select

                    Case en.タブシート_番号.居宅サービス計画書_予防計画書

                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New c予防計画書_基本情報1)
                            Case 1 : Dispatchクライアント(New c予防計画書_基本情報2)
                            Case 2 : Dispatchクライアント(New c予防_基本チェックリスト)
                            Case 3 : Dispatchクライアント(New c予防計画書_支援計画表)
                            Case 4 : Dispatchクライアント(New c計画書_予防_計画書3)

                            Case 5 : Dispatchクライアント(New c予防計画書_サービス評価表)
                        End Select

                    Case en.タブシート_番号.居宅サービス計画書_サービス利用申込み : Dispatchクライアント(New cサービス計画_サービス利用申込み)
                    Case en.タブシート_番号.居宅サービス計画書_介護経過 : Dispatchクライアント(New c介護支援経過記録)
                    Case en.タブシート_番号.居宅サービス計画書_一覧 : Dispatchクライアント(New c一覧表示_サービス計画_居宅サービス計画)
                    Case en.タブシート_番号.提供サービス計画書_TOP : Dispatchクライアント(New c提供サービス計画書_TOP)
                    ' The simple-assessment sheet can also be reached from this button, and it
                    ' opens the same class as under the assessment button.
                    Case en.タブシート_番号.アセスメント_簡易 : Dispatchクライアント(New c簡易アセスメント)
                    Case en.タブシート_番号.提供サービス計画書_訪問介護
                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New c提供サービス計画書_基本情報_訪問介護計画書)
                            Case 1 : Dispatchクライアント(New c提供サービス計画書_利用者状況記録_訪問介護)
                            Case 2 : Dispatchクライアント(New c提供サービス計画書_訪問介護計画書)
                            Case 3 : Dispatchクライアント(New c提供サービス計画書_訪問介護指示書)
                            Case 4 : Dispatchクライアント(New c提供サービス計画書_訪問介護評価書)
                        End Select
                    Case en.タブシート_番号.提供サービス計画書_訪問看護
                        ' The cases are not in numeric order, but each index from 0 to 7 maps to
                        ' exactly one visiting-nursing screen.
                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New c提供サービス計画書_基本情報_訪問看護)
                            Case 1 : Dispatchクライアント(New c提供サービス計画書_利用者状況記録_訪問看護)
                            Case 3 : Dispatchクライアント(New c提供サービス計画書_訪問看護計画書)
                            Case 6 : Dispatchクライアント(New c提供サービス計画書_訪問看護報告書)

                            Case 2 : Dispatchクライアント(New c提供サービス計画書_訪問看護指示書)
                            Case 4 : Dispatchクライアント(New c提供サービス計画書_訪問看護記録書Ⅰ)
                            Case 5 : Dispatchクライアント(New c提供サービス計画書_訪問看護記録書Ⅱ)
                            Case 7 : Dispatchクライアント(New c提供サービス計画書_訪問看護情報提供書)
                        End Select
                    Case en.タブシート_番号.提供サービス計画書_療養指導
                        ' On first entry to this sheet (page 0), an ini setting of "医師" moves the
                        ' start page to 6. Example: PageNo 0 and "医師" gives c療養管理_在宅医療計画書 instead
                        ' of the basic-information page.
                        If PageNo = 0 Then
                            If PropIni.画面_居宅療養管理計画書_初期表示 = "医師" Then PageNo = 6
                        End If
                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New c居宅療養管理指導計画書_基本情報)
                            Case 1 : Dispatchクライアント(New c居宅療養管理指導計画書_診療情報提供書)
                            Case 2 : Dispatchクライアント(New c居宅療養管理指導計画書_指導記録簿)
                            Case 3 : Dispatchクライアント(New c居宅療養管理指導計画書_薬学的管理計画書)
                            Case 4 : Dispatchクライアント(New c居宅療養管理指導計画書_訪問記録簿)
                            Case 5 : Dispatchクライアント(New c居宅療養管理指導計画書_薬学的管理報告書)
                            Case 6 : Dispatchクライアント(New c療養管理_在宅医療計画書)
                            Case 7 : Dispatchクライアント(New c療養管理_支援向け診療情報提供書)
                            Case 8 : Dispatchクライアント(New c主治医意見書)

                        End Select
                    Case en.タブシート_番号.提供サービス計画書_通所介護
                        ' In H27 format, pages 0 to 4 become 10 to 14 before the dispatch below.
                        ' Example: page 1 becomes 11, which opens c提供サービス計画書_H27機能訓練計画書. Other
                        ' page numbers pass through unchanged.
                        If PropIni_.計画書_選択フォーマット = "H27" Then
                            Select Case PageNo
                                Case 0 : PageNo = PageNo_通所介護計画書H27_計画書
                                Case 1 : PageNo = PageNo_通所介護計画書H27_機能訓練
                                Case 2 : PageNo = PageNo_通所介護計画書H27_計画書評価
                                Case 3 : PageNo = PageNo_通所介護計画書H27_機能訓練評価
                                Case 4 : PageNo = PageNo_通所介護計画書H27_旧方式切り替え
                            End Select
                        End If
                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New c提供サービス計画書_基本情報_通所介護計画書)
                            Case 1 : Dispatchクライアント(New c提供サービス計画書_利用者状況記録_通所介護)
                            Case 2 : Dispatchクライアント(New c提供サービス計画書_通所介護計画書)
                            Case 3 : Dispatchクライアント(New c提供サービス計画_機能訓練計画書)
                            ' Page 4 opens the same basic-information screen as page 0. In H27
                            ' format page 4 never reaches this case, because it was rewritten to
                            ' 14.
                            Case 4 : Dispatchクライアント(New c提供サービス計画書_基本情報_通所介護計画書)
                            Case PageNo_通所介護計画書H27_計画書 : Dispatchクライアント(New c提供サービス計画書_H27通所介護計画書)
                            Case PageNo_通所介護計画書H27_機能訓練 : Dispatchクライアント(New c提供サービス計画書_H27機能訓練計画書)
                            Case PageNo_通所介護計画書H27_計画書評価 : Dispatchクライアント(New c提供サービス計画書_H27通所介護計画書評価)
                            Case PageNo_通所介護計画書H27_機能訓練評価 : Dispatchクライアント(New c提供サービス計画書_H27機能訓練計画書評価)
                            ' Index 14, the H27 switch-over page, opens the H27 day-service plan,
                            ' the same screen as page 10.
                            Case 14 : Dispatchクライアント(New c提供サービス計画書_H27通所介護計画書)
                            ' Any other page still opens a screen, chosen by format: the H27 plan
                            ' in H27 format, otherwise the basic-information page.
                            Case Else
                                If PropIni_.計画書_選択フォーマット = "H27" Then
                                    Dispatchクライアント(New c提供サービス計画書_H27通所介護計画書)
                                Else
                                    Dispatchクライアント(New c提供サービス計画書_基本情報_通所介護計画書)
                                End If

                        End Select
                    Case en.タブシート_番号.提供サービス計画書_通所リハビリ
                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New c提供サービス計画書_基本情報_通所リハビリ)
                            Case 1 : Dispatchクライアント(New c提供サービス計画書_利用者状況記録_通所リハビリ)
                            Case 2 : Dispatchクライアント(New c提供サービス計画書_通所リハビリ計画書)
                        End Select

                    Case en.タブシート_番号.提供サービス計画書_経過記録 : Dispatchクライアント(New c提供_経過記録)
                    Case en.タブシート_番号.提供サービス計画書_リハビリ実施計画書 : Dispatchクライアント(New cリハビリテーション実施計画書)
                    Case en.タブシート_番号.提供サービス計画書_福祉用具 : Dispatchクライアント(New cサービス計画_提供サービス計画書_福祉用具)
                    Case en.タブシート_番号.提供サービス計画書_一覧 : Dispatchクライアント(New c一覧表示_サービス計画_提供サービス計画)
                    Case Else
                        MsgBox("MajorNo(" & CType(MajorNo, Integer) & ") ?MinorNo(" & CType(MinorNo, Integer) & ")")
                        If fc._IsDebug() Then Stop
                End Select

            Case en.タブボタン_番号.健康管理
                ' This level has no Case Else, so an unknown sheet under health management
                ' silently opens nothing.
                Select Case iMinorNo
                    Case en.タブシート_番号.健康管理_排泄管理
                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New cV4_日常業務_排泄管理_一覧設定)
                            Case 1 : Dispatchクライアント(New cV4_日常業務_排泄管理_利用者)
                        End Select
                    Case en.タブシート_番号.健康管理_経過記録 : Dispatchクライアント(New c居住_健康管理_経過記録)
                End Select
            ' Daily work and front-desk work share one routing, and each journal, FAX-contact or
            ' report sheet in either button opens the same screen class.
            Case en.タブボタン_番号.日常業務, en.タブボタン_番号.フロント業務
                Select Case iMinorNo
                    Case en.タブシート_番号.日常業務_業務日誌, en.タブシート_番号.日常業務_提供_業務日誌, en.タブシート_番号.フロント業務_業務日誌 : Dispatchクライアント(New c日常業務_業務日誌)
                    Case en.タブシート_番号.日常業務_連絡票, en.タブシート_番号.日常業務_提供_連絡票, en.タブシート_番号.フロント業務_FAX連絡票 : Dispatchクライアント(New c日常業務_FAX連絡票)
                    Case en.タブシート_番号.日常業務_報告や連絡管理, en.タブシート_番号.日常業務_提供_報告や連絡管理, en.タブシート_番号.フロント業務_報告連絡
                        ' Only page 0 is routed for the report-and-contact sheets, so any other
                        ' page index opens nothing.
                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New cV4_New報告_連絡画面)  '日付逆順で、連絡の他に、内部でのやり取り用の報告が追加された。
                        End Select

                End Select

        End Select
    End Sub

End Module
