' Extends tab lists and screen routing with medical-insurance screens for visiting nursing, gated
' by a debug ini flag. The Check function is meant to run before those screens are opened. It
' blocks them, with a message, when the office record for medical visiting nursing has none of its
' four add-on fields set. That office record is chosen by service type, with a fallback when no
' office is registered for the preferred type.
Imports FCLib

Friend Module mRun_Welnolio
    Public Function Makeタブ_Welnolio(ByVal iMajorNo As en.タブボタン_番号, ByVal i元のタブシートList As cタブシート_定義()) As cタブシート_定義()
        If i元のタブシートList Is Nothing Then i元のタブシートList = New cタブシート_定義() {}

        Dim oタブシートList As New List(Of cタブシート_定義)(i元のタブシートList)

        If iMajorNo = en.タブボタン_番号.利用者情報 Then
            If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                ' List.Insert throws if the list has fewer than four tabs, so the incoming list
                ' must already hold at least that many.
                oタブシートList.Insert(4, New cタブシート_定義(en.タブシート_番号.利用者情報_医療保険, "医療保険", False))
            End If
        End If

        If iMajorNo = en.タブボタン_番号.請求 Then
            If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                oタブシートList.Insert(3, New cタブシート_定義(en.タブシート_番号.請求_医療保険請求, "医療保険請求", False))
            End If
        End If

        Return oタブシートList.ToArray
    End Function

    Public Sub DispatchPage_Welnolio(ByVal iMajorNo As en.タブボタン_番号, ByVal iMinorNo As en.タブシート_番号, ByVal iPageNo As Integer)
        Select Case iMajorNo

            Case en.タブボタン_番号.利用者情報
                Select Case MinorNo
                    Case en.タブシート_番号.利用者情報_医療保険
                        Select Case PageNo
                            Case 0 : Dispatchクライアント(New c利用者_医療保険_被保画面)
                            Case 1 : Dispatchクライアント(New c利用者_医療保険_公費画面)
                        End Select

                End Select

            Case en.タブボタン_番号.請求
                Select Case iMinorNo
                    Case en.タブシート_番号.請求_医療保険請求 : Dispatchクライアント(New c画面_請求_医療保険請求(False))
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Returns False only when the target is one of the two medical-insurance screens and the
    ''' office data is judged unusable. Every other tab and sheet returns True without reading
    ''' office data.
    ''' </summary>
    Public Function 訪問看護医療_事業所情報_Check(iMajorNo As en.タブボタン_番号, iMinorNo As en.タブシート_番号) As Boolean
        Dim isCheckNg As Boolean = False
        Select Case iMajorNo
            Case en.タブボタン_番号.利用者情報
                Select Case iMinorNo
                    Case en.タブシート_番号.利用者情報_医療保険
                        isCheckNg = True
                End Select
            Case en.タブボタン_番号.請求
                Select Case iMinorNo
                    Case en.タブシート_番号.請求_医療保険請求
                        isCheckNg = True
                End Select
        End Select

        If isCheckNg Then
            If Is医療訪問看護_使用不可() Then
                MsgBox("事業所情報の医療に関する情報が登録されていないので、使用できません")
                Return False
            End If
        End If

        Return True
    End Function

    Public Function Is医療訪問看護_使用不可() As Boolean
        Dim oJS = f_Get医療訪問看護_事業所情報()
        ' True only when all four add-on fields are empty strings. If any one field has text, the
        ' screens are allowed.
        Return oJS.詳細_訪問看護_医療_24時間_対応連絡_体制加算 = "" And _
                oJS.詳細_訪問看護_医療_緊急時訪問看護加算 = "" And _
                oJS.詳細_訪問看護_医療_特別管理加算 = "" And _
                oJS.詳細_訪問看護_医療_特別地域 = ""
    End Function
    Public Function f_Get医療訪問看護_事業所情報() As cCashJigyosyo
        ' The plain visiting-nursing type is used when the combined-service licence is
        ' authenticated. Otherwise the electronic-billing visiting-nursing type is used, falling
        ' back to home medical management when no office key is registered for it.
        Dim iFT_Serv種類適用 As Integer = cFT_serv種類適用.c訪問看護
        If fc_.Is複合型サービス版_認証済み Then
        Else
            iFT_Serv種類適用 = cFT_serv種類適用.cあはれる電子請求用_訪問看護
            If "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(iFT_Serv種類適用) Then
                iFT_Serv種類適用 = cFT_serv種類適用.c居宅療養管理指導
            End If
        End If

        Return mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(iFT_Serv種類適用))
    End Function

End Module
