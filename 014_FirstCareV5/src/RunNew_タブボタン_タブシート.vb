' Builds and drives the main frame's navigation strip: a clock, back and forward buttons, ten tab
' button slots, HELP and a mode switch, with twelve tab sheet slots under them. The controls are
' created once by createタブボタン_タブシート. Each display through タブシート表示 rebuilds mタブボタン定義List for the
' current mode and edition, runs the hooks and permission checks, picks the page to show and binds
' definitions to physical slots. The click, right-click, history and timer handlers all read that
' bound list, so they see only the layout of the last display. ud is the login user loaded by that
' layout and feeds the permission functions, and two stacks of cRunPage hold the back and forward
' history.
Option Explicit On

Imports FCLib
Module RunNew_タブボタン_タブシート
#Region "メンバ変数"

   ''' <summary>
   ''' The sheet row starts at (35, 49), and each slot is placed relative to the previous one.
   ''' </summary>
   Private mタブシート_Left As Integer = 35 ' 図２－画像０を起点 (x:35,y:49)
   ''' <summary>
   ''' Only createタブボタン_タブシート reads these two values. Later layouts take the sheet row's x from slot
   ''' 0's Left and never change Top, so moving the whole row means changing these initial values.
   ''' </summary>
   Private mタブシート_Top As Integer = 49 ' 図２－画像０を起点 (x:35,y:49)

   ''' <summary>
   ''' A back entry is pushed for every new navigation. Both stacks are cleared when the mode
   ''' changes.
   ''' </summary>
   Private m履歴ボタン_戻るリスト As New Stack(Of cRunPage)
   ''' <summary>
   ''' Peek and Pop in the history handlers need a non-empty stack. This module enables each history
   ''' button only right after pushing onto its stack and disables it when the stack empties, which
   ''' keeps clicks away from an empty stack.
   ''' </summary>
   Private m履歴ボタン_進むリスト As New Stack(Of cRunPage)

    ''' <summary>
    ''' This list is rebuilt on every display, so the タブボタン and タブシート references bound during layout
    ''' belong only to the current layout.
    ''' </summary>
    Private mタブボタン定義List() As cタブボタン_定義
   ''' <summary>
   ''' Ten physical slot controls, filled once in slot order and reused by every mode. List index i
   ''' is the slot tagged Format(i, "00"). Layout binds each mode's definitions onto these controls
   ''' instead of creating new ones.
   ''' </summary>
   Private mタブボタン_利用者情報から維持管理まで As New List(Of MyPictureタブボタン)
   Private m右クリックメニュー_利用者情報から維持管理まで As New List(Of ContextMenuStrip)

   Private mタブボタン_戻る As MyPictureボタン
   ''' <summary>
   ''' The forward button's right edge is where the tab button row begins on every layout, so this
   ''' control has to exist before the first layout runs.
   ''' </summary>
   Private mタブボタン_進む As MyPictureボタン
   ''' <summary>
   ''' Redrawn from the timer tick with the current month, day, hour and minute.
   ''' </summary>
   Private mタブボタン_時計 As MyPictureボタン
   Private mタブボタン_モード切替 As MyPictureボタン
   Private mタブボタン_HELP As MyPictureボタン
   ''' <summary>
   ''' Public flag flipped by My日常業務_タブページ切替えボタン_Click, which then redisplays the current page.
   ''' </summary>
   Public Is日常業務_通所介護専用タブシート_モード As Boolean

   ''' <summary>
   ''' Points at physical slot 2, whose pictures change between modes and, in service-provision
   ''' mode, with the アサインPro setting read from K_管理情報.
   ''' </summary>
   Private mタブボタン_アセスメント As MyPictureボタン
   Private mJP_Culture As Globalization.CultureInfo = New Globalization.CultureInfo("ja-JP")

   ''' <summary>
   ''' The twelve sheet controls shared by all buttons. An empty list means the controls have not
   ''' been created yet, and that is how the layout decides to call createタブボタン_タブシート.
   ''' </summary>
   Private mタブシートリスト As New List(Of MyPictureボタン)
   Private mタブシート_定義() As cタブシート_定義
   ''' <summary>
   ''' One strip serves every tab button. Its items are cleared and rebuilt on each right click from
   ''' the clicked button's sheets.
   ''' </summary>
   Private m右クリックメニュー As ContextMenuStrip
    ''' <summary>
    ''' Shared by IsAdmin権限 and the permission functions. The two 通所 checks near the end of the
    ''' module load their own local copy instead of reading this field.
    ''' </summary>
    Dim ud As cデータ_ログイン

    ''' <summary>
    ''' The gray text is used for the 旧保険外 sheet caption.
    ''' </summary>
    Private InactiveForeColor As Color = Color.FromArgb(150, 150, 150)

    Private mIsタイマー設定_2回目以降 As Boolean

    ''' <summary>
    ''' Entry i belongs to physical button slot i, the one tagged Format(i, "00").
    ''' </summary>
    Private wタブボタン_イメージ_通常() As Bitmap = New Bitmap() {
        My.Resources.V6_タブボタン_k0_お知らせ,
        My.Resources.V6_タブボタン_k1_利用者情報,
        My.Resources.V6_タブボタン_k2_アセスメント,
        My.Resources.V6_タブボタン_k3_サービス計画,
        My.Resources.V6_タブボタン_k4_予定管理,
        My.Resources.V6_タブボタン_k5_日常業務,
        My.Resources.V6_タブボタン_k6_実績管理,
        My.Resources.V6_タブボタン_k7_請求管理,
        My.Resources.V6_タブボタン_k8_各種登録情報,
        My.Resources.V6_タブボタン_k9_維持管理
    }
    ''' <summary>
    ''' The five 居宅 image arrays are parallel: index i in each holds the same slot's normal, focus,
    ''' click, selected and disabled picture, and both createタブボタン_タブシート and タブボタン_モード切替_再表示 read
    ''' all five with the same slot number.
    ''' </summary>
    Private wタブボタン_イメージ_フォーカス() As Bitmap = New Bitmap() {
        My.Resources.V6_タブボタン_k0_お知らせ_MO,
        My.Resources.V6_タブボタン_k1_利用者情報_MO,
        My.Resources.V6_タブボタン_k2_アセスメント_MO,
        My.Resources.V6_タブボタン_k3_サービス計画_MO,
        My.Resources.V6_タブボタン_k4_予定管理_MO,
        My.Resources.V6_タブボタン_k5_日常業務_MO,
        My.Resources.V6_タブボタン_k6_実績管理_MO,
        My.Resources.V6_タブボタン_k7_請求管理_MO,
        My.Resources.V6_タブボタン_k8_各種登録情報_MO,
        My.Resources.V6_タブボタン_k9_維持管理_MO
    }
    Private wタブボタン_イメージ_クリック() As Bitmap = New Bitmap() {
        My.Resources.V6_タブボタン_k0_お知らせ_クリック,
        My.Resources.V6_タブボタン_k1_利用者情報_クリック,
        My.Resources.V6_タブボタン_k2_アセスメント_クリック,
        My.Resources.V6_タブボタン_k3_サービス計画_クリック,
        My.Resources.V6_タブボタン_k4_予定管理_クリック,
        My.Resources.V6_タブボタン_k5_日常業務_クリック,
        My.Resources.V6_タブボタン_k6_実績管理_クリック,
        My.Resources.V6_タブボタン_k7_請求管理_クリック,
        My.Resources.V6_タブボタン_k8_各種登録情報_クリック,
        My.Resources.V6_タブボタン_k9_維持管理_クリック
    }
    Private wタブボタン_イメージ_選択() As Bitmap = New Bitmap() {
        My.Resources.V6_タブボタン_k0_お知らせ_選択,
        My.Resources.V6_タブボタン_k1_利用者情報_選択,
        My.Resources.V6_タブボタン_k2_アセスメント_選択,
        My.Resources.V6_タブボタン_k3_サービス計画_選択,
        My.Resources.V6_タブボタン_k4_予定管理_選択,
        My.Resources.V6_タブボタン_k5_日常業務_選択,
        My.Resources.V6_タブボタン_k6_実績管理_選択,
        My.Resources.V6_タブボタン_k7_請求管理_選択,
        My.Resources.V6_タブボタン_k8_各種登録情報_選択,
        My.Resources.V6_タブボタン_k9_維持管理_選択
    }
    Private wタブボタン_イメージ_無効() As Bitmap = New Bitmap() {
        My.Resources.V6_タブボタン_k0_お知らせ_無効,
        My.Resources.V6_タブボタン_k1_利用者情報_無効,
        My.Resources.V6_タブボタン_k2_アセスメント_無効,
        My.Resources.V6_タブボタン_k3_サービス計画_無効,
        My.Resources.V6_タブボタン_k4_予定管理_無効,
        My.Resources.V6_タブボタン_k5_日常業務_無効,
        My.Resources.V6_タブボタン_k6_実績管理_無効,
        My.Resources.V6_タブボタン_k7_請求管理_無効,
        My.Resources.V6_タブボタン_k8_各種登録情報_無効,
        My.Resources.V6_タブボタン_k9_維持管理_無効
    }
    ''' <summary>
    ''' The 居住 order differs from the arrays above. 維持管理 repeats in the last slots only to keep ten
    ''' entries for the 0 to 9 loop, and those slots are hidden because 居住 mode defines 8 buttons.
    ''' </summary>
    Private wタブボタン_通常_居住() As Bitmap = New Bitmap() {
        My.Resources.V6_タブボタン_k0_お知らせ,
        My.Resources.V6_タブボタン_k1_居住者情報,
        My.Resources.V6_タブボタン_s2_入居管理,
        My.Resources.V6_タブボタン_k5_日常業務,
        My.Resources.V6_タブボタン_k6_利用管理,
        My.Resources.V6_タブボタン_k7_請求管理,
        My.Resources.V6_タブボタン_k8_各種登録情報,
        My.Resources.V6_タブボタン_k9_維持管理,
        My.Resources.V6_タブボタン_k9_維持管理,
        My.Resources.V6_タブボタン_k9_維持管理
    }
    ''' <summary>
    ''' Parallel to the 居住 normal array above, with the same slot order and one picture per look.
    ''' </summary>
    Private wタブボタン_フォーカス_居住() As Bitmap = New Bitmap() {
        My.Resources.V6_タブボタン_k0_お知らせ_MO,
        My.Resources.V6_タブボタン_k1_居住者情報_MO,
        My.Resources.V6_タブボタン_s2_入居管理_MO,
        My.Resources.V6_タブボタン_k5_日常業務_MO,
        My.Resources.V6_タブボタン_k6_利用管理_MO,
        My.Resources.V6_タブボタン_k7_請求管理_MO,
        My.Resources.V6_タブボタン_k8_各種登録情報_MO,
        My.Resources.V6_タブボタン_k9_維持管理_MO,
        My.Resources.V6_タブボタン_k9_維持管理_MO,
        My.Resources.V6_タブボタン_k9_維持管理_MO
    }
    Private wタブボタン_クリック_居住() As Bitmap = New Bitmap() {
        My.Resources.V6_タブボタン_k0_お知らせ_クリック,
        My.Resources.V6_タブボタン_k1_居住者情報_クリック,
        My.Resources.V6_タブボタン_s2_入居管理_クリック,
        My.Resources.V6_タブボタン_k5_日常業務_クリック,
        My.Resources.V6_タブボタン_k6_利用管理_クリック,
        My.Resources.V6_タブボタン_k7_請求管理_クリック,
        My.Resources.V6_タブボタン_k8_各種登録情報_クリック,
        My.Resources.V6_タブボタン_k9_維持管理_クリック,
        My.Resources.V6_タブボタン_k9_維持管理_クリック,
        My.Resources.V6_タブボタン_k9_維持管理_クリック
    }
    Private wタブボタン_選択_居住() As Bitmap = New Bitmap() {
        My.Resources.V6_タブボタン_k0_お知らせ_選択,
        My.Resources.V6_タブボタン_k1_居住者情報_選択,
        My.Resources.V6_タブボタン_s2_入居管理_選択,
        My.Resources.V6_タブボタン_k5_日常業務_選択,
        My.Resources.V6_タブボタン_k6_利用管理_選択,
        My.Resources.V6_タブボタン_k7_請求管理_選択,
        My.Resources.V6_タブボタン_k8_各種登録情報_選択,
        My.Resources.V6_タブボタン_k9_維持管理_選択,
        My.Resources.V6_タブボタン_k9_維持管理_選択,
        My.Resources.V6_タブボタン_k9_維持管理_選択
    }
    Private wタブボタン_無効_居住() As Bitmap = New Bitmap() {
        My.Resources.V6_タブボタン_k0_お知らせ_無効,
        My.Resources.V6_タブボタン_k1_居住者情報_無効,
        My.Resources.V6_タブボタン_s2_入居管理_無効,
        My.Resources.V6_タブボタン_k5_日常業務_無効,
        My.Resources.V6_タブボタン_k6_利用管理_無効,
        My.Resources.V6_タブボタン_k7_請求管理_無効,
        My.Resources.V6_タブボタン_k8_各種登録情報_無効,
        My.Resources.V6_タブボタン_k9_維持管理_無効,
        My.Resources.V6_タブボタン_k9_維持管理_無効,
        My.Resources.V6_タブボタン_k9_維持管理_無効
    }

#End Region

    ''' <summary>
    ''' The ByRef arguments come back as the page actually shown. The sheets are then raised above
    ''' other form controls.
    ''' </summary>
    Sub タブシート表示(ByRef ioMajorNo As en.タブボタン_番号, ByRef ioMinorNo As en.タブシート_番号)
        ' Definitions are rebuilt and laid out there. On the very first call it also creates the
        ' controls, so the sheet list is already filled when the loop below runs.
        makeタブボタン_タブシート_XXモード別(ioMajorNo, ioMinorNo)
        ' Layout changes position, visibility and images but never z-order, so every sheet slot is
        ' raised again after each display to stay above the form's other controls.
        For Each xタブシート As MyPictureボタン In mタブシートリスト
            xタブシート.BringToFront()
        Next
        ' The sheet slots were added to the form's own Controls, so slot 0's Parent is the form
        ' and one refresh repaints the whole row. The slots are created before any early exit in
        ' the layout, so index 0 exists here.
        mタブシートリスト(0).Parent.Refresh()
    End Sub

    ''' <summary>
    ''' Builds the sheet arrays and button definitions for the current mode and edition, runs the
    ''' hooks and permission checks, resolves the requested page against them and writes the result
    ''' back into the ByRef arguments. It then places the visible buttons left to right and fills
    ''' the sheet slots for the current button. A TOP画面 request stops right after the mode
    ''' definitions are assigned, so the arguments, the edition changes, the permission pass and the
    ''' layout are all left as they were.
    ''' </summary>
    Private Sub makeタブボタン_タブシート_XXモード別(ByRef ioMajorNo As en.タブボタン_番号, ByRef ioMinorNo As en.タブシート_番号)
        ' The login user's record is reloaded on every display. IsAdmin権限 and the tab permission
        ' checks read it, so they must not run before this method has run once.
        ud = mCashManager.Get職員情報(PropRes.LoginUserId)
        ' SyokuinCode is forced to the login id, so the "admin" comparison in IsAdmin権限 uses the
        ' id the user logged in with.
        ud.SyokuinCode = PropRes.LoginUserId
        '----------------------------------------------------------------------------
        'タブボタン
        If 0 = mタブシートリスト.Count Then createタブボタン_タブシート()
        '----------------------------------------------------------------------------

        '-------------------------------------------------------------------------------------
        'タブシート定義を作る
        Dim Tab定義_お知らせTOP() As cタブシート_定義
        ' This one-sheet array is shared by the お知らせ definition of every mode and edition, and the
        ' start-page code reads its element 0 as the default minor.
        Tab定義_お知らせTOP = New cタブシート_定義() { _
           New cタブシート_定義(en.タブシート_番号.お知らせ_TOP, "TOP", False, 0, Nothing, Nothing)
        }
        'k1
        Dim Tab定義_利用者情報() As cタブシート_定義
        ' Index 0 is the TOP sheet, whose description image is patched per mode below, and the
        ' last entry is the 一覧 sheet flagged by the third argument. The お薬情報 insert further down
        ' relies on 一覧 staying last.
        Tab定義_利用者情報 = New cタブシート_定義() { _
            New cタブシート_定義(en.タブシート_番号.利用者情報_TOP, "TOP", False, 0, My.Resources.BK_居宅_S1_利用者情報_機能説明, Nothing), _
            New cタブシート_定義(en.タブシート_番号.利用者情報_基本, "基本情報", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.利用者情報_被保, "被保険者証", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.利用者情報_住所地特例, "住所地特例", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.利用者情報_公費, "公費", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.利用者情報_負担額, "負担額減額", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.利用者情報_認定調査, "認定調査票", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.利用者情報_注意事項, "注意事項", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.利用者情報_一覧, "一覧表示", True, 0, Nothing, Nothing) _
        }
        ' The TOP description image is chosen per mode, replacing the 居宅支援 image set in the
        ' definition.
        If fc.Isサービス提供モード Then
            Tab定義_利用者情報(0).TOP画面_Image_機能説明 = My.Resources.BK_居宅_T1_利用者情報_機能説明
        ElseIf fc.Is居住モード Then
            Tab定義_利用者情報(0).TOP画面_Image_機能説明 = My.Resources.BK_居住_J1_居住者情報_機能説明
        End If

        ' In 居住 mode the 保険外 sheets are relabelled as 料金 sheets, while their sheet numbers stay
        ' the same.
        Dim text_保険外 As String = "保険外情報"
        Dim text_旧保険外 As String = "旧：保険外"
        If fc.Is居住モード Then
            text_保険外 = "料金情報"
            text_旧保険外 = "旧：料金情報"
        End If
        'k8
        Dim Tab定義_登録情報() As cタブシート_定義
        ' Shared by all three modes. Index 0 gets a mode image below, and in the 記録パッケージ edition
        ' its caption is changed as well.
        Tab定義_登録情報 = New cタブシート_定義() { _
            New cタブシート_定義(en.タブシート_番号.各種登録情報_TOP, "TOP", False, 0, My.Resources.BK_居宅_S8_各種登録情報_機能説明, Nothing), _
            New cタブシート_定義(en.タブシート_番号.各種登録情報_職員, "職員情報", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.各種登録情報_保険者, "保険者情報", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.各種登録情報_総合事業サービス, "総合事業", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.各種登録情報_サービス事業所, "事業所情報", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.各種登録情報_自社, "自社情報", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.各種登録情報_初期値, "初期値情報", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.各種登録情報_保険外サービス, text_保険外, False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.各種登録情報_旧保険外サービス, text_旧保険外, False, 0, Nothing, InactiveForeColor), _
            New cタブシート_定義(en.タブシート_番号.各種登録情報_その他情報, "その他情報", False, 0, Nothing, Nothing) _
        }
        If fc.Isサービス提供モード Then
            Tab定義_登録情報(0).TOP画面_Image_機能説明 = My.Resources.BK_居宅_T8_各種登録情報_機能説明
        ElseIf fc.Is居住モード Then
            Tab定義_登録情報(0).TOP画面_Image_機能説明 = My.Resources.BK_居住_J8_各種登録情報_機能説明
        End If
        'k7
        Dim Tab定義_請求() As cタブシート_定義
        ' The TMS sheet keeps the MinorNo 請求_TMS_アップロード whichever caption m認証.IsTMSアップロード selects,
        ' so permission checks and dispatch do not depend on the caption.
        Tab定義_請求 = New cタブシート_定義() { _
            New cタブシート_定義(en.タブシート_番号.請求_TOP, "TOP", False, 0, My.Resources.BK_居宅_S7_請求管理_機能説明, Nothing), _
            New cタブシート_定義(en.タブシート_番号.請求_包括支援_データ出力, "包括支援請求", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.請求_国保連_データ出力, "国保連請求", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.請求_利用者請求, "利用者請求", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.請求_売掛入金管理, "売掛入金管理", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.請求_TMS_アップロード, If(m認証.IsTMSアップロード, "TMS アップロード", "売上データ出力"), False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.請求_履歴一覧, "請求履歴一覧", True, 0, Nothing, Nothing) _
        }
        If fc.Isサービス提供モード Then
            Tab定義_請求(0).TOP画面_Image_機能説明 = My.Resources.BK_居宅_T7_請求管理_機能説明
        ElseIf fc.Is居住モード Then
            Tab定義_請求(0).TOP画面_Image_機能説明 = My.Resources.BK_居住_J7_請求管理_機能説明
        End If
        'k9
        Dim Tab定義_維持管理() As cタブシート_定義
        ' No description images here. Its two later sheets are disabled for everyone but admin by
        ' Isタブシート_ログインユーザー_有効権限, and ユーザログイン stays disabled even for admin in the 記録パッケージ edition.
        Tab定義_維持管理 = New cタブシート_定義() { _
            New cタブシート_定義(en.タブシート_番号.維持管理_TOP, "TOP", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.維持管理_ユーザログイン, "ﾛｸﾞｲﾝﾕｰｻﾞｰ設定", False, 0, Nothing, Nothing), _
            New cタブシート_定義(en.タブシート_番号.維持管理_スマート伝送申込, "スマート伝送申込", False, 0, Nothing, Nothing) _
                }

        ' Each mode branch assigns mタブボタン定義List from scratch. The 居宅支援 branch builds ten
        ' definitions, one per physical slot in slot order.
        If fc.Is居宅支援モード Then
            'k2
            Dim Tab定義_アセスメント() As cタブシート_定義
            Tab定義_アセスメント = New cタブシート_定義() { _
               New cタブシート_定義(en.タブシート_番号.アセスメント_TOP, "TOP", False, 0, My.Resources.BK_居宅_S2_アセスメント_機能説明, Nothing), _
               New cタブシート_定義(en.タブシート_番号.アセスメント_簡易, "標準アセスメント", False, 0, Nothing, Nothing), _
               New cタブシート_定義(en.タブシート_番号.アセスメント_ガイドライン, "全社協ｶﾞｲﾄﾞﾗｲﾝ", False, 0, Nothing, Nothing), _
               New cタブシート_定義(en.タブシート_番号.アセスメント_包括的自立支援, "包括的自立支援", False, 0, Nothing, Nothing), _
               New cタブシート_定義(en.タブシート_番号.アセスメント_一覧, "一覧表示", True, 0, Nothing, Nothing) _
            }

            'k3
            Dim Tab定義_居宅サービス計画書() As cタブシート_定義
            Tab定義_居宅サービス計画書 = New cタブシート_定義() { _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_TOP, "TOP", False, 0, My.Resources.BK_居宅_S3_サービス計画_機能説明, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_基本調査, "基本調査票", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_居宅計画書, "居宅ｻｰﾋﾞｽ計画", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_予防計画書, "予防ｻｰﾋﾞｽ計画", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_サービス利用申込み, "ｻｰﾋﾞｽ利用申込み", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_介護経過, "経過記録", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_一覧, "一覧表示", True, 0, Nothing, Nothing) _
            }
            'k4
            Dim Tab定義_予定管理() As cタブシート_定義
            Tab定義_予定管理 = New cタブシート_定義() { _
                New cタブシート_定義(en.タブシート_番号.予定管理_TOP, "TOP", False, 0, My.Resources.BK_居宅_S4_予定管理_機能説明, Nothing), _
                New cタブシート_定義(en.タブシート_番号.予定管理_月間個人予定, "月間個人予定", False, 1, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.予定管理_一覧, "一覧表示", True, 0, Nothing, Nothing) _
            }
            'k5
            Dim Tab定義_日常業務() As cタブシート_定義
            ' -------------------------------------------------------------------------------------------------------------------------------
            Tab定義_日常業務 = New cタブシート_定義() {
                     New cタブシート_定義(en.タブシート_番号.日常業務_TOP, "TOP", False, 0, My.Resources.BK_居宅_S5_日常業務_機能説明, Nothing),
                     New cタブシート_定義(en.タブシート_番号.日常業務_ケア記録, "ケア記録", False, 0, Nothing, Nothing),
                     New cタブシート_定義(en.タブシート_番号.日常業務_レポート, "レポート", False, 0, Nothing, Nothing),
                     New cタブシート_定義(en.タブシート_番号.日常業務_デイスケジュール, "デイスケジュール", False, 0, Nothing, Nothing),
                     New cタブシート_定義(en.タブシート_番号.日常業務_報告や連絡管理, "報告連絡管理", False, 0, Nothing, Nothing),
                     New cタブシート_定義(en.タブシート_番号.日常業務_業務日誌, "業務日誌", False, 0, Nothing, Nothing),
                     New cタブシート_定義(en.タブシート_番号.日常業務_連絡票, "FAX連絡票", False, 0, Nothing, Nothing)
            }
            ' With the debug setting on, this replaces TOP with the 予定表 TOP and adds 連絡メール, so the
            ' list grows by one.
            Tab定義_日常業務 = isDebug_日常業務_予定表追加(Tab定義_日常業務)

            'k6
            Dim Tab定義_実績管理() As cタブシート_定義
            Tab定義_実績管理 = New cタブシート_定義() { _
                New cタブシート_定義(en.タブシート_番号.実績管理_TOP, "TOP", False, 0, My.Resources.BK_居宅_S6_実績管理_機能説明, Nothing), _
                New cタブシート_定義(en.タブシート_番号.実績管理_月間個人実績, "月間個人実績", False, 1, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.実績管理_一覧, "一覧表示", True, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.実績管理_推移グラフ, "推移グラフ", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.実績管理_加算と表示, "加減算設定", False, 0, Nothing, Nothing) _
            }

            ' Definition i is bound to physical slot i by the layout loop, while the slot's
            ' picture comes from the image arrays by slot number. Reordering these entries would
            ' therefore put a button's sheets under another button's picture.
            mタブボタン定義List = New cタブボタン_定義() { _
       New cタブボタン_定義(en.タブボタン_番号.お知らせ, _
                           My.Resources.背景_0_お知らせ, _
                           My.Resources.BK_支援_0_お知らせ_背景, "お知らせ", _
                           My.Resources.タブシートG_0_お知らせ_選択_クリック, _
                           My.Resources.タブシートG_0_お知らせ_選択_クリック, _
                           My.Resources.タブシートG_0_お知らせ_選択_クリック, _
                           Tab定義_お知らせTOP, True, True, 180), _
       New cタブボタン_定義(en.タブボタン_番号.利用者情報, _
                           My.Resources.背景_1_利用者, _
                           My.Resources.BK_支援_1_利用者情報_背景, "利用者情報", _
                           My.Resources.タブシートG_1_短_利用者情報_通常, _
                           My.Resources.タブシートG_1_短_利用者情報_MO, _
                           My.Resources.タブシートG_1_短_利用者情報_選択_クリック, _
                           Tab定義_利用者情報, True, True, 180), _
       New cタブボタン_定義(en.タブボタン_番号.アセスメント, _
                           My.Resources.背景_6_アセス, _
                           My.Resources.BK_支援_2_アセスメント_背景, "アセスメント", _
                           My.Resources.タブシートG_2_アセスメント_通常, _
                           My.Resources.タブシートG_2_アセスメント_MO, _
                           My.Resources.タブシートG_2_アセスメント_選択_クリック, _
                           Tab定義_アセスメント, True, True, 180), _
       New cタブボタン_定義(en.タブボタン_番号.居宅サービス計画, My.Resources.背景_2_計画, _
                           My.Resources.BK_支援_3_サービス計画_背景, "サービス計画", _
                           My.Resources.タブシートG_3_サービス計画_通常, _
                           My.Resources.タブシートG_3_サービス計画_MO, _
                           My.Resources.タブシートG_3_サービス計画_選択_クリック, _
                            Tab定義_居宅サービス計画書, True, True, 180), _
       New cタブボタン_定義(en.タブボタン_番号.予定管理, _
                           My.Resources.背景_3_プラン, _
                           My.Resources.BK_支援_4_予定管理_背景, "予定管理", _
                           My.Resources.タブシートG_4_予定管理_通常, _
                           My.Resources.タブシートG_4_予定管理_MO, _
                           My.Resources.タブシートG_4_予定管理_選択_クリック, _
                           Tab定義_予定管理, True, True, 180), _
       New cタブボタン_定義(en.タブボタン_番号.日常業務, _
                           My.Resources.背景_4_日常業務, _
                           My.Resources.BK_支援_5_日常業務_背景, "日常業務", _
                           My.Resources.タブシートG_5_日常業務_通常, _
                           My.Resources.タブシートG_5_日常業務_MO, _
                           My.Resources.タブシートG_5_日常業務_選択_クリック, _
                           Tab定義_日常業務, True, True, 180), _
       New cタブボタン_定義(en.タブボタン_番号.実績管理, _
                           My.Resources.背景_5_実績, _
                           My.Resources.BK_支援_6_実績管理_背景, "実績管理", _
                           My.Resources.タブシートG_6_実績管理_通常, _
                           My.Resources.タブシートG_6_実績管理_MO, _
                           My.Resources.タブシートG_6_実績管理_選択_クリック, _
                           Tab定義_実績管理, True, True, 180), _
       New cタブボタン_定義(en.タブボタン_番号.請求, _
                           My.Resources.背景_7_請求, _
                           My.Resources.BK_支援_7_請求管理_背景, "請求管理", _
                           My.Resources.タブシートG_7_請求管理_通常, _
                           My.Resources.タブシートG_7_請求管理_MO, _
                           My.Resources.タブシートG_7_請求管理_選択_クリック, _
                           Tab定義_請求, True, True, 180), _
       New cタブボタン_定義(en.タブボタン_番号.各種登録情報, _
                           My.Resources.背景_8_登録, _
                           My.Resources.BK_支援_8_各種登録情報_背景, "各種登録情報", _
                           My.Resources.タブシートG_8_各種登録情報_通常, _
                           My.Resources.タブシートG_8_各種登録情報_MO, _
                           My.Resources.タブシートG_8_各種登録情報_選択_クリック, _
                           Tab定義_登録情報, True, True, 180), _
       New cタブボタン_定義(en.タブボタン_番号.維持管理, _
                           My.Resources.背景_9_維持, _
                           Nothing, "維持管理", _
                           My.Resources.タブシートG_9_維持管理_通常, _
                           My.Resources.タブシートG_9_維持管理_MO, _
                           My.Resources.タブシートG_9_維持管理_選択_クリック, _
                           Tab定義_維持管理, True, True, 180) _
       }

        ElseIf fc.Isサービス提供モード Then
            'ガイドラインなし ELSE IF
            'k2
            Dim k5_Icon優先順位3, k5_Icon優先順位_クリック, k5_Icon優先順位2日常業務 As Bitmap

            ' These defaults are replaced by the 短 images when the longer 通所 sheet list is chosen
            ' below.
            k5_Icon優先順位2日常業務 = My.Resources.タブシートG_5_日常業務_通常
            k5_Icon優先順位3 = My.Resources.タブシートG_5_日常業務_MO
            k5_Icon優先順位_クリック = My.Resources.タブシートG_5_日常業務_選択_クリック

            Dim Tab定義_アセスメント() As cタブシート_定義
            ' In service-provision mode the third button carries only the アサインPro TOP sheet.
            Tab定義_アセスメント = New cタブシート_定義() { _
                 New cタブシート_定義(en.タブシート_番号.アサインPro連携_TOP, _
                                        "TOP", False, 0, Nothing, Nothing) _
                                        }



            '標準アセスメントあり	T:"標準ｱｾｽﾒﾝﾄ"
            'T:提供サービス計画書TOP
            '	-以下"ｻｰﾋﾞｽ計画書"タブとして

            Dim Tab定義_提供サービス計画書() As cタブシート_定義
            ' Eleven sheets. Index 1 reuses the アセスメント_簡易 number that the 居宅 アセスメント button also
            ' uses, so the same MinorNo is dispatched from either mode.
            Tab定義_提供サービス計画書 = New cタブシート_定義() { _
               New cタブシート_定義(en.タブシート_番号.提供サービス計画書_TOP, "TOP", False, 0, My.Resources.BK_居宅_T3_サービス計画_機能説明, Nothing), _
               New cタブシート_定義(en.タブシート_番号.アセスメント_簡易, "標準ｱｾｽﾒﾝﾄ", False, 0, Nothing, Nothing), _
               New cタブシート_定義(en.タブシート_番号.提供サービス計画書_訪問介護, "訪問介護", False, 0, Nothing, Nothing), _
               New cタブシート_定義(en.タブシート_番号.提供サービス計画書_訪問看護, "訪問看護", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.提供サービス計画書_療養指導, "療養管理", False, 0, Nothing, Nothing), _
               New cタブシート_定義(en.タブシート_番号.提供サービス計画書_通所介護, "通所介護", False, 0, Nothing, Nothing), _
               New cタブシート_定義(en.タブシート_番号.提供サービス計画書_通所リハビリ, "通所リハ", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.提供サービス計画書_リハビリ実施計画書, "リハビリ", False, 0, Nothing, Nothing), _
               New cタブシート_定義(en.タブシート_番号.提供サービス計画書_福祉用具, "福祉用具", False, 0, Nothing, Nothing), _
               New cタブシート_定義(en.タブシート_番号.提供サービス計画書_経過記録, "経過記録", False, 0, Nothing, Nothing), _
               New cタブシート_定義(en.タブシート_番号.提供サービス計画書_一覧, "一覧表示", True, 0, Nothing, Nothing) _
               }
            If fc.Is小規模多機能版_認証済み Then
                Dim c As New List(Of cタブシート_定義)(Tab定義_提供サービス計画書)
                ' Indices are removed from highest to lowest so that each RemoveAt still points at
                ' an original position. Of the 11 sheets this keeps only TOP, 標準ｱｾｽﾒﾝﾄ, 経過記録 and
                ' 一覧表示.
                c.RemoveAt(8)
                c.RemoveAt(7)
                c.RemoveAt(6)
                c.RemoveAt(5)
                c.RemoveAt(4)
                c.RemoveAt(3)
                c.RemoveAt(2)
                Tab定義_提供サービス計画書 = c.ToArray
            End If


            'k4
            Dim Tab定義_予定管理() As cタブシート_定義
            Tab定義_予定管理 = New cタブシート_定義() { _
                New cタブシート_定義(en.タブシート_番号.予定管理_TOP, "TOP", False, 0, My.Resources.BK_居宅_T4_予定管理_機能説明, Nothing), _
                New cタブシート_定義(en.タブシート_番号.予定管理_月間個人予定, "月間個人予定", False, 1, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.予定管理_一覧, "一覧表示", True, 0, Nothing, Nothing) _
            }
            'k5
            Dim Tab定義_日常業務() As cタブシート_定義
            ' Eight sheets by default. The block below replaces the whole array with an
            ' eleven-sheet list when the 通所 check passes, so edits to one list do not reach the
            ' other.
            Tab定義_日常業務 = New cタブシート_定義() { _
                 New cタブシート_定義(en.タブシート_番号.日常業務_TOP, "TOP", False, 0, My.Resources.BK_居宅_T5_日常業務_機能説明, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_ケア記録, "ケア記録", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_レポート, "レポート", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_デイスケジュール, "デイスケジュール", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_報告や連絡管理, "報告連絡管理", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_業務日誌, "業務日誌", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_提供_担当者設定, "担当職員管理", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_連絡票, "FAX連絡票", False, 0, Nothing, Nothing) _
            }
            ' is日常業務_通所介護用タブ_表示可能 reloads the login user itself instead of reading ud, and returns
            ' True only for the 日常業務 MajorNo when both the user and the 通所系 certification qualify.
            If is日常業務_通所介護用タブ_表示可能(en.タブボタン_番号.日常業務) Then
                k5_Icon優先順位2日常業務 = My.Resources.タブシートG_5_短_日常業務_通常
                k5_Icon優先順位3 = My.Resources.タブシートG_5_短_日常業務_MO
                k5_Icon優先順位_クリック = My.Resources.タブシートG_5_短_日常業務_選択_クリック
                Tab定義_日常業務 = New cタブシート_定義() { _
                         New cタブシート_定義(en.タブシート_番号.日常業務_TOP, "TOP", False, 0, My.Resources.BK_居宅_T5_日常業務_機能説明, Nothing), _
                         New cタブシート_定義(en.タブシート_番号.日常業務_ケア記録, "ケア記録", False, 0, Nothing, Nothing), _
                         New cタブシート_定義(en.タブシート_番号.日常業務_レポート, "レポート", False, 0, Nothing, Nothing), _
                         New cタブシート_定義(en.タブシート_番号.日常業務_デイスケジュール, "ﾃﾞｲｽｹｼﾞｭｰﾙ", False, 0, Nothing, Nothing), _
                         New cタブシート_定義(en.タブシート_番号.日常業務_提供_通所介護日付別設定, "通所日付別", False, 0, Nothing, Nothing), _
                         New cタブシート_定義(en.タブシート_番号.日常業務_提供_加減算設定, "加減算設定", False, 0, Nothing, Nothing), _
                         New cタブシート_定義(en.タブシート_番号.日常業務_提供_付帯サービス設定, "付帯ｻｰﾋﾞｽ", False, 0, Nothing, Nothing), _
                         New cタブシート_定義(en.タブシート_番号.日常業務_報告や連絡管理, "報告連絡", False, 0, Nothing, Nothing), _
                         New cタブシート_定義(en.タブシート_番号.日常業務_業務日誌, "業務日誌", False, 0, Nothing, Nothing), _
                         New cタブシート_定義(en.タブシート_番号.日常業務_提供_担当者設定, "担当職員", False, 0, Nothing, Nothing), _
                         New cタブシート_定義(en.タブシート_番号.日常業務_連絡票, "FAX連絡票", False, 0, Nothing, Nothing) _
                }
            End If
            ' -------------------------------------------------------------------------------------------------------------------------------
            Tab定義_日常業務 = isDebug_日常業務_予定表追加(Tab定義_日常業務)
            'k6
            Dim Tab定義_実績管理() As cタブシート_定義
            Tab定義_実績管理 = New cタブシート_定義() { _
                New cタブシート_定義(en.タブシート_番号.実績管理_TOP, "TOP", False, 0, My.Resources.BK_居宅_T6_実績管理_機能説明, Nothing), _
                New cタブシート_定義(en.タブシート_番号.実績管理_月間個人実績, "月間個人実績", False, 1, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.実績管理_一覧, "一覧表示", True, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.実績管理_推移グラフ, "推移グラフ", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.実績管理_加算と表示, "加減算設定", False, IIf(m認証.Is認証_通所系サービスあり, 1, 0), Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.実績管理_付帯サービス, "付帯サービス", False, IIf(m認証.Is認証_通所系サービスあり, 1, 0), Nothing, Nothing)  _
            }
            ' The same kind of check for 実績管理, using the narrower 15と78 user property. This
            ' variant puts ＡＤＬ値一覧 before 付帯サービス, giving seven sheets instead of six.
            If is実績管理_通所介護用タブ_表示可能(en.タブボタン_番号.実績管理) Then
                Tab定義_実績管理 = New cタブシート_定義() { _
                    New cタブシート_定義(en.タブシート_番号.実績管理_TOP, "TOP", False, 0, My.Resources.BK_居宅_T6_実績管理_機能説明, Nothing), _
                    New cタブシート_定義(en.タブシート_番号.実績管理_月間個人実績, "月間個人実績", False, 1, Nothing, Nothing), _
                    New cタブシート_定義(en.タブシート_番号.実績管理_一覧, "一覧表示", True, 0, Nothing, Nothing), _
                    New cタブシート_定義(en.タブシート_番号.実績管理_推移グラフ, "推移グラフ", False, 0, Nothing, Nothing), _
                    New cタブシート_定義(en.タブシート_番号.実績管理_加算と表示, "加減算設定", False, IIf(m認証.Is認証_通所系サービスあり, 1, 0), Nothing, Nothing), _
                    New cタブシート_定義(en.タブシート_番号.実績管理_ADL値一覧, "ＡＤＬ値一覧", False, 0, Nothing, Nothing), _
                    New cタブシート_定義(en.タブシート_番号.実績管理_付帯サービス, "付帯サービス", False, IIf(m認証.Is認証_通所系サービスあり, 1, 0), Nothing, Nothing)  _
                }
            End If

            ' 居住利用 is appended to 実績管理 so the same sheet can be reached in service-provision mode.
            ' The debug remapping in Myモード切替えボタン_Click relies on this.
            Dim sj_Tab定義_実績管理 As List(Of cタブシート_定義) = Tab定義_実績管理.ToList
            sj_Tab定義_実績管理.Add(New cタブシート_定義(en.タブシート_番号.利用管理_居住利用, xConst.Get居住サービス_名称, False, 0, Nothing, Nothing))

            ' The アサインPro実績 sheet is added only after the login dialog has been shown and the beta
            ' flag is on.
            If fc_.__Isログインダイアログ表示済み AndAlso K_管理情報Provider.IsアサインProベータ() Then
                sj_Tab定義_実績管理.Add(New cタブシート_定義(en.タブシート_番号.実績管理_アサインPro実績, "アサインPro実績", False, 0, Nothing, Nothing))
            End If

            ' Example: the seven-sheet 通所 list plus 居住利用 and, with the beta flag, アサインPro実績 gives
            ' nine sheets; the six-sheet list without the beta flag gives seven. Both fit in the
            ' twelve sheet slots.
            Tab定義_実績管理 = sj_Tab定義_実績管理.ToArray


            If fc_.__Isログインダイアログ表示済み AndAlso K_管理情報Provider.Isお薬手帳利用() Then
                Dim sj_Tab定義_登録情報_提供 As List(Of cタブシート_定義) = Tab定義_利用者情報.ToList
                ' Inserting at Count - 1 puts お薬情報 just before the last sheet, 一覧表示. With 9 sheets
                ' it goes in at index 8. The array is rebuilt on every call, so the insert does
                ' not accumulate.
                sj_Tab定義_登録情報_提供.Insert(
                        Tab定義_利用者情報.ToList.Count - 1,
                        New cタブシート_定義(en.タブシート_番号.利用者情報_お薬手帳, "お薬情報", False, 0, Nothing, Nothing)
                        )

                Tab定義_利用者情報 = sj_Tab定義_登録情報_提供.ToArray
            End If
            '_____________________________________________________________________________________________________________________________

            mタブボタン定義List = New cタブボタン_定義() { _
                New cタブボタン_定義(en.タブボタン_番号.お知らせ, _
                                    My.Resources.背景_0_お知らせ, _
                                    My.Resources.BK_支援_0_お知らせ_背景, "お知らせ", _
                                    My.Resources.タブシートG_0_お知らせ_選択_クリック, _
                                    My.Resources.タブシートG_0_お知らせ_選択_クリック, _
                                    My.Resources.タブシートG_0_お知らせ_選択_クリック, _
                                    Tab定義_お知らせTOP, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.利用者情報, _
                                    My.Resources.背景_1_利用者, _
                                    My.Resources.BK_支援_1_利用者情報_背景, "利用者情報", _
                                    My.Resources.タブシートG_1_短_利用者情報_通常, _
                                    My.Resources.タブシートG_1_短_利用者情報_MO, _
                                    My.Resources.タブシートG_1_短_利用者情報_選択_クリック, _
                                    Tab定義_利用者情報, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.アサインPro, _
                                    My.Resources.背景_6_アセス, _
                                    My.Resources.BK_支援_2_アセスメント_背景, "アサインPro連携", _
                                    My.Resources.タブシートG_2_アセスメント_通常, _
                                    My.Resources.タブシートG_2_アセスメント_MO, _
                                    My.Resources.タブシートG_2_アセスメント_選択_クリック, _
                                    Tab定義_アセスメント, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.居宅サービス計画, _
                                    My.Resources.背景_2_計画, _
                                    My.Resources.BK_支援_3_サービス計画_背景, "サービス計画", _
                                    My.Resources.タブシートG_3_サービス計画_選択_通常_v5, _
                                    My.Resources.タブシートG_3_サービス計画_MO_v5, _
                                    My.Resources.タブシートG_3_サービス計画_選択_クリック_v5, _
                                    Tab定義_提供サービス計画書, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.予定管理, _
                                    My.Resources.背景_3_プラン, _
                                    My.Resources.BK_支援_4_予定管理_背景, "予定管理", _
                                    My.Resources.タブシートG_4_予定管理_通常, _
                                    My.Resources.タブシートG_4_予定管理_MO, _
                                    My.Resources.タブシートG_4_予定管理_選択_クリック, _
                                    Tab定義_予定管理, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.日常業務, _
                                    My.Resources.背景_4_日常業務, _
                                    My.Resources.BK_支援_5_日常業務_背景, "日常業務", _
                                    k5_Icon優先順位2日常業務, _
                                    k5_Icon優先順位3, _
                                    k5_Icon優先順位_クリック, _
                                    Tab定義_日常業務, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.実績管理, _
                                    My.Resources.背景_5_実績, _
                                    My.Resources.BK_支援_6_実績管理_背景, "実績管理", _
                                    My.Resources.タブシートG_6_実績管理_通常, _
                                    My.Resources.タブシートG_6_実績管理_MO, _
                                    My.Resources.タブシートG_6_実績管理_選択_クリック, _
                                    Tab定義_実績管理, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.請求, _
                                    My.Resources.背景_7_請求, _
                                    My.Resources.BK_支援_7_請求管理_背景, "請求管理", _
                                    My.Resources.タブシートG_7_請求管理_通常, _
                                    My.Resources.タブシートG_7_請求管理_MO, _
                                    My.Resources.タブシートG_7_請求管理_選択_クリック, _
                                    Tab定義_請求, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.各種登録情報, _
                                    My.Resources.背景_8_登録, _
                                    My.Resources.BK_支援_8_各種登録情報_背景, "各種登録情報", _
                                    My.Resources.タブシートG_8_各種登録情報_通常, _
                                    My.Resources.タブシートG_8_各種登録情報_MO, _
                                    My.Resources.タブシートG_8_各種登録情報_選択_クリック, _
                                    Tab定義_登録情報, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.維持管理, _
                                    My.Resources.背景_9_維持, _
                                    Nothing, "維持管理", _
                                    My.Resources.タブシートG_9_維持管理_通常, _
                                    My.Resources.タブシートG_9_維持管理_MO, _
                                    My.Resources.タブシートG_9_維持管理_選択_クリック, _
                                    Tab定義_維持管理, True, True, 180) _
                                    }

            ' The third definition, アサインPro, is dropped for this edition. The layout loop parks
            ' physical slot 2 to match.
            If fc.Is小規模多機能版_認証済み Then
                Dim c As New List(Of cタブボタン_定義)(mタブボタン定義List)
                c.RemoveAt(2)
                mタブボタン定義List = c.ToArray
            End If

        ElseIf fc.Is居住モード Then
            'k2 入居状況管理
            Dim Tab定義_入居状況管理() As cタブシート_定義
            ' Five sheets. Index 2 reuses the アセスメント_簡易 number, so this mode reaches the same
            ' sheet number as the 居宅 アセスメント button.
            Tab定義_入居状況管理 = New cタブシート_定義() { _
                New cタブシート_定義(en.タブシート_番号.入居状況管理_TOP, "TOP", False, 0, My.Resources.BK_居住_J2_入居管理_機能説明, Nothing), _
                New cタブシート_定義(en.タブシート_番号.入居状況管理_問合せ管理, "問合せ", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.アセスメント_簡易, "標準アセスメント", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.入居状況管理_空部屋管理, "入居期間管理", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.入居状況管理_部屋情報表示, "日別入居状況", False, 0, Nothing, Nothing) _
            }

            Dim Tab定義_健康管理() As cタブシート_定義
            Tab定義_健康管理 = New cタブシート_定義() { _
                New cタブシート_定義(en.タブシート_番号.健康管理_TOP, "TOP", False, 0, My.Resources.BK_居住_J4_健康管理_機能説明, Nothing), _
                New cタブシート_定義(en.タブシート_番号.健康管理_食事_水分摂取, "食事/水分摂取", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.健康管理_バイタル, "バイタル", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.健康管理_排泄管理, "排泄管理", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.健康管理_経過記録, "経過記録管理", False, 0, Nothing, Nothing) _
            }

            Dim Tab定義_フロント業務() As cタブシート_定義
            ' The definition below registers these sheets under the 日常業務 MajorNo, not フロント業務, so
            ' lookups by 日常業務 find them in this mode too.
            Tab定義_フロント業務 = New cタブシート_定義() { _
                 New cタブシート_定義(en.タブシート_番号.フロント業務_TOP, "TOP", False, 0, My.Resources.BK_居住_J5_日常業務_機能説明, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_ケア記録, "ケア記録", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_レポート, "レポート", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_デイスケジュール, "デイスケジュール", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_報告や連絡管理, "報告連絡管理", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_業務日誌, "業務日誌", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.日常業務_連絡票, "FAX連絡票", False, 0, Nothing, Nothing), _
                 New cタブシート_定義(en.タブシート_番号.フロント業務_外出外泊管理, "外出外泊管理", False, 0, Nothing, Nothing) _
            }

            ' With the debug setting this list grows from eight to nine, and index 1 becomes
            ' フロント業務_TOP captioned 連絡メール.
            Tab定義_フロント業務 = isDebug_日常業務_予定表追加(Tab定義_フロント業務)

            Dim Tab定義_利用管理() As cタブシート_定義
            Tab定義_利用管理 = New cタブシート_定義() { _
                New cタブシート_定義(en.タブシート_番号.利用管理_TOP, "TOP", False, 0, My.Resources.BK_居住_J6_利用管理_機能説明, Nothing), _
                New cタブシート_定義(en.タブシート_番号.利用管理_居住利用, xConst.Get居住サービス_名称, False, 0, Nothing, Nothing) _
            }

            ' Same insert as in the service-provision branch. The 居宅支援 branch has no such insert.
            If fc_.__Isログインダイアログ表示済み AndAlso K_管理情報Provider.Isお薬手帳利用() Then
                Dim sj_Tab定義_登録情報_居住 As List(Of cタブシート_定義) = Tab定義_利用者情報.ToList
                sj_Tab定義_登録情報_居住.Insert(Tab定義_利用者情報.ToList.Count - 1, New cタブシート_定義(en.タブシート_番号.利用者情報_お薬手帳, "お薬情報", False, 0, Nothing, Nothing))
                Tab定義_利用者情報 = sj_Tab定義_登録情報_居住.ToArray

            End If

            ' Eight definitions. The slot pictures for this order come from the wタブボタン_*_居住
            ' arrays, which list the same eight buttons first.
            mタブボタン定義List = New cタブボタン_定義() { _
               New cタブボタン_定義(en.タブボタン_番号.お知らせ, _
                                   My.Resources.背景_0_お知らせ, _
                                   My.Resources.BK_支援_0_お知らせ_背景, "お知らせ", _
                                   My.Resources.タブシートG_0_お知らせ_選択_クリック, _
                                   My.Resources.タブシートG_0_お知らせ_選択_クリック, _
                                   My.Resources.タブシートG_0_お知らせ_選択_クリック, _
                                   Tab定義_お知らせTOP, True, True, 180), _
               New cタブボタン_定義(en.タブボタン_番号.利用者情報, _
                                 My.Resources.背景_1_利用者, _
                                 My.Resources.BK_支援_1_利用者情報_背景, "居住者情報", _
                                 My.Resources.タブシートG_1_短_利用者情報_通常, _
                                 My.Resources.タブシートG_1_短_利用者情報_MO, _
                                 My.Resources.タブシートG_1_短_利用者情報_選択_クリック, _
                                 Tab定義_利用者情報, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.入居状況管理, _
                                 My.Resources.背景_6_アセス, _
                                 My.Resources.BK_支援_2_アセスメント_背景, "入居管理", _
                                 My.Resources.タブシートG_2_アセスメント_通常, _
                                 My.Resources.タブシートG_2_アセスメント_MO, _
                                 My.Resources.タブシートG_2_アセスメント_選択_クリック, _
                                 Tab定義_入居状況管理, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.日常業務, _
                                    My.Resources.背景_4_日常業務, _
                                    My.Resources.BK_支援_5_日常業務_背景, "日常業務", _
                                    My.Resources.タブシートG_5_日常業務_通常, _
                                    My.Resources.タブシートG_5_日常業務_MO, _
                                    My.Resources.タブシートG_5_日常業務_選択_クリック, _
                                    Tab定義_フロント業務, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.利用管理, _
                                    My.Resources.背景_5_実績, _
                                    My.Resources.BK_支援_6_実績管理_背景, "利用管理", _
                                    My.Resources.タブシートG_6_実績管理_通常, _
                                    My.Resources.タブシートG_6_実績管理_MO, _
                                    My.Resources.タブシートG_6_実績管理_選択_クリック, _
                                    Tab定義_利用管理, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.請求, _
                                    My.Resources.背景_7_請求, _
                                    My.Resources.BK_支援_7_請求管理_背景, "請求管理", _
                                    My.Resources.タブシートG_7_請求管理_通常, _
                                    My.Resources.タブシートG_7_請求管理_MO, _
                                    My.Resources.タブシートG_7_請求管理_選択_クリック, _
                                    Tab定義_請求, True, True, 180), _
        New cタブボタン_定義(en.タブボタン_番号.各種登録情報, _
                            My.Resources.背景_8_登録, _
                            My.Resources.BK_支援_8_各種登録情報_背景, "各種登録情報", _
                            My.Resources.タブシートG_8_各種登録情報_通常, _
                            My.Resources.タブシートG_8_各種登録情報_MO, _
                            My.Resources.タブシートG_8_各種登録情報_選択_クリック, _
                            Tab定義_登録情報, True, True, 180), _
               New cタブボタン_定義(en.タブボタン_番号.維持管理, _
                                    My.Resources.背景_9_維持, _
                                    Nothing, "維持管理", _
                                   My.Resources.タブシートG_9_維持管理_通常, _
                                   My.Resources.タブシートG_9_維持管理_MO, _
                                                      My.Resources.タブシートG_9_維持管理_選択_クリック, _
                                    Tab定義_維持管理, True, True, 180) _
               }
        Else
            ' An unknown mode leaves before any definition is assigned, so mタブボタン定義List keeps the
            ' previous mode's list.
            Exit Sub
        End If
        '-------------------------------------------------------------------------------------
        'TOP画面の場合
        If en.タブボタン_番号.TOP画面 = ioMajorNo Then Exit Sub

        '-------------------------------------------------------------------------------------
        If m認証.Is記録パッケージ版 Then
            ' The 記録パッケージ edition replaces the definitions with six buttons. The TOP sheets of
            ' 利用者情報, 予定管理 and 各種登録情報 are retitled 統計情報, and the サービス計画 list starts with its 経過記録
            ' sheet followed by the retitled TOP.
            Dim text_訪問看護統計 = "統計情報"

            '-------------------------------------------------------------------------------------
            'タブシート定義を作り直す
            'k3
            Dim Tab定義_居宅サービス計画書() As cタブシート_定義
            Tab定義_居宅サービス計画書 = New cタブシート_定義() { _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_介護経過, "経過記録管理", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_TOP, text_訪問看護統計, False, 0, My.Resources.BK_居宅_S3_サービス計画_機能説明, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_基本調査, "基本調査票", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_居宅計画書, "居宅ｻｰﾋﾞｽ計画", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_予防計画書, "予防ｻｰﾋﾞｽ計画", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_サービス利用申込み, "ｻｰﾋﾞｽ利用申込み", False, 0, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.居宅サービス計画書_一覧, "一覧表示", True, 0, Nothing, Nothing) _
                }
            ' Service-provision mode uses the 提供 sheet numbers instead, with 経過記録 still first.
            If fc.Isサービス提供モード Then
                Tab定義_居宅サービス計画書 = New cタブシート_定義() { _
                    New cタブシート_定義(en.タブシート_番号.提供サービス計画書_経過記録, "経過記録管理", False, 0, Nothing, Nothing), _
                    New cタブシート_定義(en.タブシート_番号.提供サービス計画書_TOP, text_訪問看護統計, False, 0, My.Resources.BK_居宅_T3_サービス計画_機能説明, Nothing), _
                    New cタブシート_定義(en.タブシート_番号.提供サービス計画書_訪問介護, "訪問介護", False, 0, Nothing, Nothing), _
                    New cタブシート_定義(en.タブシート_番号.提供サービス計画書_訪問看護, "訪問看護", False, 0, Nothing, Nothing), _
                     New cタブシート_定義(en.タブシート_番号.提供サービス計画書_療養指導, "療養管理指導", False, 0, Nothing, Nothing), _
                    New cタブシート_定義(en.タブシート_番号.提供サービス計画書_通所介護, "通所介護", False, 0, Nothing, Nothing), _
                    New cタブシート_定義(en.タブシート_番号.提供サービス計画書_一覧, "一覧表示", True, 0, Nothing, Nothing) _
                    }
            End If


            Dim Tab定義_予定管理() As cタブシート_定義
            Tab定義_予定管理 = New cタブシート_定義() { _
                New cタブシート_定義(en.タブシート_番号.予定管理_TOP, "TOP", False, 0, My.Resources.BK_居宅_S4_予定管理_機能説明, Nothing), _
                New cタブシート_定義(en.タブシート_番号.予定管理_月間個人予定, "月間個人予定", False, 1, Nothing, Nothing), _
                New cタブシート_定義(en.タブシート_番号.予定管理_一覧, "一覧表示", True, 0, Nothing, Nothing) _
            }

            '-------------------------------------------------------------------------------------
            'タブシート文字列修正

            Tab定義_利用者情報(0).Text = text_訪問看護統計
            Tab定義_予定管理(0).Text = text_訪問看護統計
            Tab定義_登録情報(0).Text = text_訪問看護統計

            '-------------------------------------------------------------------------------------
            'タブボタン定義を作り直す
            mタブボタン定義List = New cタブボタン_定義() { _
                New cタブボタン_定義(en.タブボタン_番号.お知らせ, _
                    My.Resources.背景_0_お知らせ, My.Resources.BK_支援_0_お知らせ_背景, "お知らせ", _
                    My.Resources.タブシートG_0_お知らせ_選択_クリック, My.Resources.タブシートG_0_お知らせ_選択_クリック, My.Resources.タブシートG_0_お知らせ_選択_クリック, _
                    Tab定義_お知らせTOP, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.利用者情報, _
                    My.Resources.背景_1_利用者, My.Resources.BK_支援_1_利用者情報_背景, "利用者情報", _
                    My.Resources.タブシートG_1_短_利用者情報_通常, My.Resources.タブシートG_1_短_利用者情報_MO, My.Resources.タブシートG_1_短_利用者情報_選択_クリック, _
                    Tab定義_利用者情報, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.居宅サービス計画, _
                    My.Resources.背景_2_計画, My.Resources.BK_支援_3_サービス計画_背景, "サービス計画", _
                    My.Resources.タブシートG_3_サービス計画_通常, My.Resources.タブシートG_3_サービス計画_MO, My.Resources.タブシートG_3_サービス計画_選択_クリック, _
                    Tab定義_居宅サービス計画書, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.予定管理, _
                    My.Resources.背景_3_プラン, My.Resources.BK_支援_4_予定管理_背景, "予定管理", _
                    My.Resources.タブシートG_4_予定管理_通常, My.Resources.タブシートG_4_予定管理_MO, My.Resources.タブシートG_4_予定管理_選択_クリック, _
                    Tab定義_予定管理, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.各種登録情報, _
                    My.Resources.背景_8_登録, My.Resources.BK_支援_8_各種登録情報_背景, "各種登録情報", _
                    My.Resources.タブシートG_8_各種登録情報_通常, My.Resources.タブシートG_8_各種登録情報_MO, My.Resources.タブシートG_8_各種登録情報_選択_クリック, _
                    Tab定義_登録情報, True, True, 180), _
                New cタブボタン_定義(en.タブボタン_番号.維持管理, _
                    My.Resources.背景_9_維持, Nothing, "維持管理", _
                    My.Resources.タブシートG_9_維持管理_通常, My.Resources.タブシートG_9_維持管理_MO, My.Resources.タブシートG_9_維持管理_選択_クリック, _
                    Tab定義_維持管理, True, True, 180) _
            }
        End If
        '-------------------------------------------------------------------------------------
        For Each xタブボタン As MyPictureタブボタン In mタブボタン_利用者情報から維持管理まで
            ' Mail flags are cleared on every button before the 日常業務 or フロント業務 button is re-marked
            ' during layout below.
            xタブボタン._MyIsメールアイコン付き = False
        Next

        '-------------------------------------------------------------------------------------
        '権限の確認
        For Each xtabボタン定義 As cタブボタン_定義 In mタブボタン定義List
            ' The Brivaria and Welnolio hooks may replace a button's sheet array. Visibility and enabled
            ' flags are computed only after both hooks have run, on the array they return.
            xtabボタン定義.タブシート_定義 = mRun_Brivaria.Makeタブ_Brivaria(xtabボタン定義.MajorNo, xtabボタン定義.タブシート_定義)
            xtabボタン定義.タブシート_定義 = mRun_Welnolio.Makeタブ_Welnolio(xtabボタン定義.MajorNo, xtabボタン定義.タブシート_定義)
            ' A hook may return no sheet array. Such buttons skip the permission pass here, and
            ' the lookups that test for Nothing skip them as well.
            If xtabボタン定義.タブシート_定義 IsNot Nothing Then
                For Each xtabシート定義 As cタブシート_定義 In xtabボタン定義.タブシート_定義
                    With xtabシート定義
                        ' Both checks read ud, refreshed at the start of this method, and each
                        ' call also runs the Brivaria and Welnolio permission hooks for that
                        ' sheet.
                        .Isタブ表示 = Isタブシート_ログインユーザー_表示権限(.MinorNo)
                        .Isタブ有効 = Isタブシート_ログインユーザー_有効権限(.MinorNo)
                    End With
                Next
            End If
        Next
        '-------------------------------------------------------------------------------------
        '初期値
        Dim i起動major As en.タブボタン_番号 = mタブボタン定義List(0).MajorNo
        ' This requires the first definition to have at least one sheet. お知らせ always comes first
        ' with its single TOP sheet.
        Dim i起動minor As en.タブシート_番号 = mタブボタン定義List(0).タブシート_定義(0).MinorNo
        '-------------------------------------------------------------------------------------
        If fc.Is居住モード AndAlso ioMajorNo = en.タブボタン_番号.居宅サービス計画 Then
            '__________________________________________________________________________________________________________
            ' 居住モードでは、サービス計画ページに直接飛ぶことはないので
            ' 以下の動作に任せると、「居宅サービス計画書-TOP」にとんでしまう
        Else
            ' Only the definition with the requested MajorNo is examined. If none matches, for
            ' example a MajorNo the current mode does not define, the お知らせ defaults set above are
            ' kept.
            For Each xtabボタン定義 As cタブボタン_定義 In mタブボタン定義List
                If ioMajorNo = xtabボタン定義.MajorNo Then
                    i起動major = xtabボタン定義.MajorNo
                    ' The start sheet defaults to the first sheet of the requested button, or to
                    ' its 一覧 sheet when the ini setting asks for it. A requested MinorNo replaces
                    ' it only when that sheet is both visible and enabled.
                    If Not xtabボタン定義.タブシート_定義 Is Nothing AndAlso 0 < xtabボタン定義.タブシート_定義.Length Then
                        i起動minor = xtabボタン定義.タブシート_定義(0).MinorNo
                        ' This loop has no Exit For, so the last 一覧 sheet wins. Each list defines
                        ' at most one 一覧 sheet, so this agrees with the first-match rule in
                        ' タブボタンのMajorNoによる遷移_Sub.
                        If PropIni.Isタブボタンのデフォルト移動先は一覧表示 Then
                            For Each xtabシート定義 As cタブシート_定義 In xtabボタン定義.タブシート_定義
                                If (xtabシート定義.Is一覧タブ) Then
                                    i起動minor = xtabシート定義.MinorNo
                                End If
                            Next
                        End If
                        For Each xtabシート定義 As cタブシート_定義 In xtabボタン定義.タブシート_定義
                            If ioMinorNo = xtabシート定義.MinorNo Then
                                ' A requested sheet that is hidden or disabled is ignored and the
                                ' default stays. Example: a non-admin asking for 維持管理_ユーザログイン gets
                                ' Isタブ有効 False from the enabled check, so i起動minor remains
                                ' 維持管理_TOP unless a hook changed that result.
                                If xtabシート定義.Isタブ表示 AndAlso xtabシート定義.Isタブ有効 Then
                                    i起動minor = xtabシート定義.MinorNo
                                    Exit For
                                End If
                            End If
                        Next
                    End If

                    ' The search stops at the first definition with the requested MajorNo.
                    Exit For
                End If
            Next xtabボタン定義
        End If

        '----------------------------
        ' アクセス不許可時の初期値
        If Isタブボタン_ログインユーザー_有効権限(i起動major) = False Then
            ' Example: a non-admin whose Can請求管理 is False and who asks for 請求 is sent to 日常業務_TOP
            ' instead. The fallback does not consult the definitions, so this pair is written back
            ' as is.
            i起動major = en.タブボタン_番号.日常業務
            i起動minor = en.タブシート_番号.日常業務_TOP
        End If
        '------------------------------------------------------------------------------------
        ioMajorNo = i起動major
        ioMinorNo = i起動minor
        '------------------------------------------------------------------------------------------------

        Dim タブボタン_Left画面描画用 As Integer = mタブボタン_進む.Left + mタブボタン_進む.Width
        Dim tabボタンIndex As Integer = 0

        For I番号 As Integer = 0 To mタブボタン_利用者情報から維持管理まで.Count - 1
            ' Physical slots past the end of the definition list are hidden. In 居住 mode there are
            ' 8 definitions, so slots 8 and 9 disappear. In the 記録パッケージ edition there are 6, so
            ' slots 6 to 9 disappear.
            If mタブボタン定義List.Length <= tabボタンIndex Then
                mタブボタン_利用者情報から維持管理まで(I番号).Visible = False
                Continue For
            ElseIf fc.Is小規模多機能版_認証済み AndAlso fc.Isサービス提供モード Then
                ' 介護計画を隠しておく
                If 2 = I番号 Then
                    ' Slot 2 is parked off-screen rather than hidden, and tabボタンIndex is not
                    ' advanced, so the next definition lands on slot 3. This matches the removal
                    ' of the third definition for the same edition in the service-provision
                    ' branch.
                    mタブボタン_利用者情報から維持管理まで(I番号).Left = -1000
                    Continue For
                End If
            End If

            ' The definition is bound to its physical button here. tabボタンIndex and I番号 drift apart
            ' once slot 2 has been skipped.
            mタブボタン定義List(tabボタンIndex).タブボタン = mタブボタン_利用者情報から維持管理まで(I番号)
            With mタブボタン定義List(tabボタンIndex)
                ' A hidden button still receives the current x, but since x advances only for
                ' visible buttons, the next one takes the same position.
                .タブボタン.Left = タブボタン_Left画面描画用
                .タブボタン.Visible = True
                .タブボタン._Myボタンタイプ = FCLib.en.ButtonType.押しボタン
                ' The definition's タブボタン was assigned just above, and Myタブボタン_メールアイコン表示 relies on
                ' that reference for the first 日常業務 or フロント業務 definition.
                If mタブボタン定義List(tabボタンIndex).MajorNo = en.タブボタン_番号.日常業務 OrElse mタブボタン定義List(tabボタンIndex).MajorNo = en.タブボタン_番号.フロント業務 Then
                    Myタブボタン_メールアイコン表示()
                End If
                .タブボタン._My文字列 = ""
                .タブボタン._Myキャプション_通常色 = .キャプション_通常色
                .タブボタン._Myキャプション_クリック色 = .キャプション_クリック色
                .タブボタン._Myキャプション_選択色 = .キャプション_選択色
                .タブボタン._Myキャプション_無効色 = .キャプション_無効色
                .タブボタン._Myタブボタン_ライン色 = Color.Black
                .タブボタン._Myタブボタン_ライン色_透明度 = .アンダーライン透明度
                ' Only visible buttons advance the x position, so hidden ones leave no gap.
                .Is表示 = Isタブボタン_ログインユーザー_表示権限(.MajorNo)
                If .Is表示 = True Then
                    タブボタン_Left画面描画用 += .タブボタン.Width
                End If
                .タブボタン.Visible = .Is表示
                ' A disabled button stays in the row and keeps its width; only its Enabled state
                ' changes.
                .Is有効 = Isタブボタン_ログインユーザー_有効権限(.MajorNo)
                .タブボタン.Enabled = .Is有効
                ' The colour comes from Run.Get背景色と枠色 through the forwarder further down and is
                ' stored on the definition.
                .背景_枠色 = Get背景色と枠色(.MajorNo)

                ' Only the current button fills the sheet slots. The others are just reset to
                ' normal.
                If ioMajorNo = .MajorNo AndAlso (.タブシート_定義 IsNot Nothing) Then
                    ' カレントのタブボタンの場合
                    .タブボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択
                    ' Sheets restart from slot 0's Left. Slot 0 is either given that same x again
                    ' or left untouched when hidden, so the row's start never drifts from
                    ' mタブシート_Left.
                    Dim タブシート_Left画面描画用 As Integer = mタブシートリスト(0).Left
                    '３、タブシート作成
                    For Iタブシート番号 As Integer = 0 To mタブシートリスト.Count - 1
                        ' Slots beyond this button's sheet count are hidden so sheets left over
                        ' from the previous button do not remain on screen.
                        If .タブシート_定義.Length <= Iタブシート番号 Then
                            ' データ情報（PictureBox)を非表示に
                            mタブシートリスト(Iタブシート番号).Visible = False
                            Continue For
                        End If
                        Dim xタブシート定義 As cタブシート_定義 = .タブシート_定義(Iタブシート番号)
                        ' The control is bound before the visibility test. Myタブシート_Click and the
                        ' pre-checks in Myタブボタン_Clicking find a sheet's definition by comparing
                        ' the sender with this reference, and only sheets of the current button
                        ' are bound on each display.
                        xタブシート定義.タブシート = mタブシートリスト(Iタブシート番号)

                        ' A hidden sheet does not advance the x position, so the visible sheets
                        ' close up.
                        If xタブシート定義.Isタブ表示 = False Then
                            ' A hidden sheet stays bound to its slot but takes no horizontal
                            ' space.
                            xタブシート定義.タブシート.Visible = False
                            Continue For
                        End If

                        xタブシート定義.タブシート.Visible = True
                        With xタブシート定義.タブシート
                            .Left = タブシート_Left画面描画用

                            If m認証.Is記録パッケージ版 Then
                                ' In this edition the 経過記録 sheets come first in the definitions.
                                ' They advance by their current width in addition to the normal
                                ' step below, which leaves extra space after them.
                                If xタブシート定義.MinorNo = en.タブシート_番号.提供サービス計画書_経過記録 OrElse xタブシート定義.MinorNo = en.タブシート_番号.居宅サービス計画書_介護経過 Then
                                    '__________________________________________________________________________________________________________
                                    '経過記録は先頭
                                    タブシート_Left画面描画用 += .Width
                                End If

                            End If

                            .Enabled = xタブシート定義.Isタブ有効
                            ' ここでは、タブボタンイメージを使用(ないタブシートがある)
                            ._Myイメージ_通常 = mタブボタン定義List(tabボタンIndex).タブシート_ブランク_Image_通常
                            ._Myイメージ_フォーカス = mタブボタン定義List(tabボタンIndex).タブシート_ブランク_Image_フォーカス
                            ._Myイメージ_クリック = mタブボタン定義List(tabボタンIndex).タブシート_ブランク_Image_クリック


                            ' The selected look reuses the click image and the disabled look
                            ' reuses the normal image. A disabled sheet differs only through its
                            ' Enabled state.
                            ._Myイメージ_選択 = ._Myイメージ_クリック
                            ._Myイメージ_無効 = ._Myイメージ_通常

                            ._My文字列 = xタブシート定義.Text
                            ._Myキャプション_通常色 = xタブシート定義.TextForeColor
                            ._Myキャプション_フォーカス色 = xタブシート定義.TextForeColor
                            ._Myキャプション_選択色 = xタブシート定義.TextForeColor
                            タブシート_Left画面描画用 += ._Myイメージ_通常.Width - 4
                            ' Width follows the button's sheet image, so sheet width can change
                            ' from button to button while heights keep their creation-time value.
                            .Width = ._Myイメージ_通常.Width
                            ._Myキャプション_微調整_x座標 = -4

                            ' Only the sheet matching ioMinorNo is drawn as a selected push
                            ' button. The others are reset so a previous selection does not linger
                            ' on a reused slot.
                            If ioMinorNo = xタブシート定義.MinorNo Then
                                ._Myボタンタイプ = FCLib.en.ButtonType.押しボタン
                                ._Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択
                            Else
                                ._Myボタンタイプ = FCLib.en.ButtonType.ボタン
                                ._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
                            End If
                            '----------------------------
                            .Refresh()
                        End With
                    Next
                Else
                    ' カレント以外のタブボタンの場合
                    .タブボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
                End If
                .タブボタン.Refresh()
            End With
            ' Advanced once per bound slot, so the parked slot 2 does not use up a definition.
            tabボタンIndex += 1
        Next
    End Sub


    ''' <summary>
    ''' Creates every navigation control once. The clock, back, forward, ten tab slots, HELP and
    ''' mode buttons are packed left to right from x = 0 on zBaseタブボタン, each starting at the
    ''' previous control's right edge, and the twelve sheet slots go on the form itself. Their
    ''' events are wired to this module's handlers, and the mode pictures are applied at the end.
    ''' </summary>
    Private Sub createタブボタン_タブシート()
        Dim xタブボタン As MyPictureボタン
        Dim x前のタブボタン As MyPictureボタン

        With Run.メインフレームForm
            '-------------------------------------------------------------------------------------
            'タイマー設定
            If mIsタイマー設定_2回目以降 = False Then
                ' The flag is module-level, so Tick is subscribed once even if the controls are
                ' ever rebuilt. A second subscription would run the clock and cache work twice per
                ' tick.
                .Timer1.Enabled = False
                ' The timer is switched off before the handler is attached, so this method does
                ' not start the ticking itself.
                AddHandler .Timer1.Tick, AddressOf RunNew_タブボタン_タブシート.Myタブボタン_時刻表示
                mIsタイマー設定_2回目以降 = True
            End If


            ' １、タブボタン_時計作成 ---------------------------------------------------------------
            xタブボタン = New MyPictureボタン

            .zBaseタブボタン.Controls.Add(xタブボタン)
            With xタブボタン
                .Name = "MyImage時計ボタン"
                .Top = 0
                .Left = 0
                .Width = My.Resources.V5_現在時刻.Width
                .Height = My.Resources.V5_現在時刻.Height

                ._Myイメージ_通常 = My.Resources.V5_現在時刻
                ._Myイメージ_フォーカス = My.Resources.V5_現在時刻_MO
                ._Myイメージ_クリック = My.Resources.V5_現在時刻_クリック

                ._Myイメージ_選択 = My.Resources.V5_現在時刻
                ._Myイメージ_無効 = My.Resources.V5_現在時刻
                ._Myキャプション_無効色 = ._Myキャプション_通常色
                ._MyIs時刻表示 = True
                ' Clicking runs the shared pre-checks; Click goes to the デイスケジュール sheet of 日常業務.
                AddHandler ._MyClicking, AddressOf Myタブボタン_Clicking
                AddHandler ._MyClick, AddressOf Myタブボタン_時計Click
            End With
            x前のタブボタン = xタブボタン
            mタブボタン_時計 = xタブボタン
            ' ２、タブボタン_戻るボタン作成 --------------------------------------------------------------
            xタブボタン = New MyPictureボタン

            .zBaseタブボタン.Controls.Add(xタブボタン)
            With xタブボタン
                .Name = "MyImage戻るボタン"
                .Top = 0
                .Left = x前のタブボタン.Left + x前のタブボタン.Width
                .Width = My.Resources.V5_戻る.Width
                .Height = My.Resources.V5_戻る.Height
                ._Myイメージ_通常 = My.Resources.V5_戻る
                ._Myイメージ_フォーカス = My.Resources.V5_戻る_MO
                ._Myイメージ_クリック = My.Resources.V5_戻る_MO

                ._Myイメージ_選択 = My.Resources.V5_戻る
                ._Myイメージ_無効 = My.Resources.V5_戻る_無効
                AddHandler ._MyClicking, AddressOf Myタブボタン_Clicking
                AddHandler ._MyClick, AddressOf Myタブボタン_戻るClick
                ' Back starts disabled because the history is empty; Setタブボタン_戻る_ページ情報 enables it
                ' on the first navigation.
                .Enabled = False
                .Refresh()
            End With
            x前のタブボタン = xタブボタン
            mタブボタン_戻る = xタブボタン
            ' ２、タブボタン_進むボタン作成 -------------------------------------------------------------
            xタブボタン = New MyPictureボタン

            .zBaseタブボタン.Controls.Add(xタブボタン)
            With xタブボタン
                .Name = "MyImage進むボタン"
                .Top = 0
                .Left = x前のタブボタン.Left + x前のタブボタン.Width
                ' The forward button copies the back button's size instead of measuring its own
                ' image.
                .Width = x前のタブボタン.Width
                .Height = x前のタブボタン.Height

                ._Myイメージ_通常 = My.Resources.V5_進む
                ._Myイメージ_フォーカス = My.Resources.V5_進む_MO
                ._Myイメージ_クリック = My.Resources.V5_進む_MO

                ._Myイメージ_選択 = My.Resources.V5_進む
                ._Myイメージ_無効 = My.Resources.V5_進む_無効
                AddHandler ._MyClicking, AddressOf Myタブボタン_Clicking
                AddHandler ._MyClick, AddressOf Myタブボタン_進むClick
                .Enabled = False
                .Refresh()
            End With
            x前のタブボタン = xタブボタン
            mタブボタン_進む = xタブボタン
            ' ２、タブボタン_全体作成 利用者情報から維持管理まで -----------------------------------------------------
            For I番号 As Integer = 0 To 9
                ' Exactly ten slots are created, matching the ten entries of every image array. A
                ' definition list longer than ten would find no slot in the layout loop.
                xタブボタン = New MyPictureタブボタン
                .zBaseタブボタン.Controls.Add(xタブボタン)
                With CType(xタブボタン, MyPictureタブボタン)

                    ' Slot 2 is remembered separately because タブボタン_モード切替_再表示 swaps its images
                    ' between アセスメント, アサインPro and HA.
                    If 2 = I番号 Then
                        mタブボタン_アセスメント = xタブボタン
                    End If

                    .Top = 0
                    .Left = x前のタブボタン.Left + x前のタブボタン.Width
                    ' All ten buttons take the size of the 利用者情報 image, so the button images are
                    ' expected to share one size.
                    .Width = My.Resources.V6_タブボタン_k1_利用者情報.Width
                    .Height = My.Resources.V6_タブボタン_k1_利用者情報.Height


                    ' These 居宅 pictures are only initial. タブボタン_モード切替_再表示, called at the end of
                    ' this method, overwrites them for the actual mode.
                    ._Myイメージ_通常 = wタブボタン_イメージ_通常(I番号)
                    ._Myイメージ_フォーカス = wタブボタン_イメージ_フォーカス(I番号)
                    ._Myイメージ_クリック = wタブボタン_イメージ_クリック(I番号)

                    ._Myイメージ_選択 = wタブボタン_イメージ_選択(I番号)
                    ._Myイメージ_無効 = wタブボタン_イメージ_無効(I番号)


                    ._Myキャプション_微調整_x座標 = -2
                    ._Myタブボタン_ライン色_透明度 = 130
                    ' Tag is the two-digit slot number, for example "07" for slot 7.
                    .Tag = Format(I番号, "00")
                    ' Right-click shows the sheet menu. A left click passes through
                    ' Myタブボタン_Clicking and then Myタブボタン_Click, which finds the definition by
                    ' comparing the sender with each bound button.
                    AddHandler ._MyShowContextMenu, AddressOf Myタブボタン_右Click_メニュー表示
                    AddHandler ._MyClicking, AddressOf Myタブボタン_Clicking
                    AddHandler ._MyClick, AddressOf Myタブボタン_Click
                    .BringToFront()

                End With
                x前のタブボタン = xタブボタン
                ' tag を 00から振っていく　
                mタブボタン_利用者情報から維持管理まで.Add(x前のタブボタン)
            Next
            'タブボタン_MyHelpボタン作成
            xタブボタン = New MyPictureボタン

            .zBaseタブボタン.Controls.Add(xタブボタン)
            With xタブボタン
                .Name = "myImageHELPボタン"
                .Top = 0
                .Left = x前のタブボタン.Left + x前のタブボタン.Width
                .Width = My.Resources.V5_HELP.Width
                .Height = My.Resources.V5_HELP.Height

                ._Myイメージ_通常 = My.Resources.V5_HELP
                ._Myイメージ_フォーカス = My.Resources.V5_HELP_MO
                ._Myイメージ_クリック = My.Resources.V5_HELP_クリック

                ._Myイメージ_選択 = My.Resources.V5_HELP_クリック
                ._Myイメージ_無効 = My.Resources.V5_HELP
                AddHandler ._MyClicking, AddressOf Myタブボタン_Clicking
                ' HELP shares the tab click handler, which recognises it by reference before
                ' searching the definitions.
                AddHandler ._MyClick, AddressOf Myタブボタン_Click
                .Refresh()
            End With
            x前のタブボタン = xタブボタン
            mタブボタン_HELP = xタブボタン
            'タブボタン_モード切替ボタン作成
            xタブボタン = New MyPictureボタン

            .zBaseタブボタン.Controls.Add(xタブボタン)
            With xタブボタン
                .Name = "myImageモード切替ボタン"
                .Top = 0
                .Left = x前のタブボタン.Left + x前のタブボタン.Width
                ' Width and height come from the 支援 picture whatever the mode.
                .Width = My.Resources.V5_モード_支援.Width
                .Height = My.Resources.V5_モード_支援.Height

                If fc.Is居宅支援モード Then
                    ._Myイメージ_通常 = My.Resources.V5_モード_支援
                ElseIf fc.Isサービス提供モード Then
                    ._Myイメージ_通常 = My.Resources.V5_モード_提供
                ElseIf fc.Is居住モード Then
                    ._Myイメージ_通常 = My.Resources.V5_モード_居住
                End If
                ._Myイメージ_フォーカス = My.Resources.V5_モード_MO
                ._Myイメージ_クリック = My.Resources.V5_モード_クリック

                ._Myイメージ_選択 = ._Myイメージ_通常
                ._Myイメージ_無効 = ._Myイメージ_通常
                ' The mode button has its own Clicking handler, which checks mode permissions
                ' before running the shared pre-checks.
                AddHandler ._MyClicking, AddressOf Myモード切替えボタン_Clicking
                AddHandler ._MyClick, AddressOf Myモード切替えボタン_Click
                .Refresh()
            End With
            x前のタブボタン = xタブボタン
            mタブボタン_モード切替 = xタブボタン
            '右クリックメニュー
            m右クリックメニュー = New ContextMenuStrip
            ' The handler is on the strip, not on the items. The click handler therefore has to
            ' find the selected item itself.
            AddHandler m右クリックメニュー.Click, AddressOf Myタブボタン_右クリックメニュー_Click

            Dim tabシート_left As Integer = mタブシート_Left
            Dim tabシート_top As Integer = mタブシート_Top
            ' All tab buttons share these twelve sheet slots. Sheets past the twelfth in a
            ' definition list would never be laid out. The longest list here is the 通所 variant of
            ' 日常業務 with the 予定表 TOP added, and it has exactly 12.
            For Iタブシート番号 As Integer = 0 To 11
                xタブボタン = New MyPictureボタン
                ' Sheets are added to the form itself, not to zBaseタブボタン. Bringing zBaseタブボタン to
                ' front afterwards keeps the button strip above them.
                .Controls.Add(xタブボタン)
                mタブシートリスト.Add(xタブボタン)
                With xタブボタン
                    .Left = tabシート_left
                    .Top = tabシート_top
                    ' Heights set here are never changed by layout, which sets only Left, Width,
                    ' images, captions and state.
                    .Height = My.Resources.タブシートG_1_利用者情報_通常.Height
                    .Width = My.Resources.タブシートG_1_利用者情報_通常.Width
                    ._Myイメージ_通常 = My.Resources.タブシートG_1_利用者情報_通常
                    ._Myイメージ_フォーカス = My.Resources.タブシートG_1_利用者情報_通常
                    ._Myイメージ_クリック = My.Resources.タブシートG_1_利用者情報_通常

                    ._Myイメージ_選択 = My.Resources.タブシートG_1_利用者情報_通常
                    ._Myイメージ_無効 = My.Resources.タブシートG_1_利用者情報_通常
                    ._My文字列 = ""

                    ' Slots are raised as they are created, so where neighbours overlap by 4 px
                    ' the later slot is drawn on top.
                    .BringToFront()
                    .Refresh()
                    ' Sheets start hidden and become visible only when a button's layout assigns
                    ' them.
                    .Visible = False

                    ' Sheet clicks share the tab-button pre-checks through Myタブシート_Clicking.
                    AddHandler ._MyClicking, AddressOf RunNew_タブボタン_タブシート.Myタブシート_Clicking
                    AddHandler ._MyClick, AddressOf RunNew_タブボタン_タブシート.Myタブシート_Click
                End With
                ' Initial slot positions use the same 4 px overlap as the layout in
                ' makeタブボタン_タブシート_XXモード別.
                tabシート_left += (xタブボタン.Width - 4)
                x前のタブボタン = xタブボタン
            Next
            タブボタン_モード切替_再表示()
            .zBaseタブボタン.BringToFront()
            .zBaseタブボタン.Refresh()

        End With
    End Sub


    ''' <summary>
    ''' Only visible sheets match. When a MinorNo appears under several buttons, the first button in
    ''' list order is returned.
    ''' </summary>
    Function Get_MinorNoからタブボタン定義_要素取得(ByVal minor As en.タブシート_番号) As cタブボタン_定義
        ' Nothing is returned before the first layout has built the definitions.
        If (mタブボタン定義List Is Nothing) Then Return Nothing
        For Each xタブボタン定義 As cタブボタン_定義 In mタブボタン定義List
            If xタブボタン定義.タブシート_定義 Is Nothing Then Continue For
            For Each xタブシート定義 As cタブシート_定義 In xタブボタン定義.タブシート_定義
                With xタブシート定義
                    ' Isタブ表示 comes from the last permission pass. Example: in service-provision
                    ' mode 利用管理_居住利用 is appended to 実績管理, so the 実績管理 definition is returned for
                    ' it when that sheet is visible.
                    If (.MinorNo = minor And .Isタブ表示) Then Return xタブボタン定義
                End With
            Next
        Next

        Return Nothing
    End Function

    Private Sub 画面遷移_確認(ByRef isCancel As Boolean)
        If クライアントClass IsNot Nothing Then
            クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        End If
    End Sub

    ''' <summary>
    '''  タブシートをクリックしたイベントを通知
    ''' </summary>
    ''' <param name="sender">イベント発生させた部品をSenderにセット</param>
    ''' <param name="isCancel">Trueで返されたらキャンセル処理</param>
    Private Sub Myタブシート_Clicking(ByVal sender As Object, ByRef isCancel As Boolean)
        ' Sheet clicks run the same pre-checks as tab-button clicks.
        Myタブボタン_Clicking(sender, isCancel)
    End Sub

    ''' <summary>
    ''' Handles a sheet click under the current page's button (Run.MajorNo): the matching sheet is
    ''' drawn as a selected push button and its page is dispatched. A sender that no current sheet
    ''' is bound to does nothing.
    ''' </summary>
    Private Sub Myタブシート_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For xIタブボタン As Integer = 0 To mタブボタン定義List.Length - 1
            '日常業務か、請求管理等の判断
            If mタブボタン定義List(xIタブボタン).MajorNo <> Run.MajorNo Then Continue For

            'データシート
            For Each xタブシート定義 As cタブシート_定義 In mタブボタン定義List(xIタブボタン).タブシート_定義
                If sender.Equals(xタブシート定義.タブシート) Then
                    Dim xタブシート As MyPictureボタン = xタブシート定義.タブシート
                    ' The sheet is drawn selected before dispatch so the click shows at once; the
                    ' next layout resets every slot's state anyway.
                    xタブシート._Myボタンタイプ = FCLib.en.ButtonType.押しボタン
                    xタブシート._Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択
                    xタブシート.Refresh()
                    ' ----------------------
                    Dim ioPageNo As Integer = xタブシート定義.PageNo

                    ' The 予定表 TOP reopens the page last shown. Page 2 becomes 0 when the login id
                    ' is "admin", compared case-insensitively.
                    If xタブシート定義.MinorNo = en.タブシート_番号.日常業務_TOP_予定表 Then
                        ioPageNo = PropIni.画面_予定表_前回表示していたページ番号

                        If ioPageNo = 2 Then
                            If LCase("admin") = LCase(PropRes.LoginUserId) Then
                                ioPageNo = 0
                            End If
                        End If
                    End If

                    DispatchPage(Run.MajorNo, CType(xタブシート定義.MinorNo, en.タブシート_番号), ioPageNo, False)

                    ' Only the first matching sheet is dispatched.
                    Exit Sub
                End If
            Next
        Next
    End Sub
#Region "履歴メニュー"
    '_ 履歴メニュークリック状態

    ''' <summary>
    ''' タブボタン戻るをクリックし、画面を遷移する。[履歴ボタン_戻るリスト]
    ''' </summary>
    Private Sub Myタブボタン_戻るClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'ボタン_戻る を押したとき
        '履歴ボタン_進むリスト に	履歴ボタン_戻るリスト の一番上を入れる
        Dim 前に戻る画面情報 As cRunPage = m履歴ボタン_戻るリスト.Peek

        ' The target's lock is checked before any history change. When the lock check stops the
        ' move, both stacks and both buttons stay as they were.
        For Iタブ定義 As Integer = 0 To mタブボタン定義List.Length - 1
            If mタブボタン定義List(Iタブ定義).MajorNo <> 前に戻る画面情報.MajorNo Then Continue For
            For Each xtabシート定義 As cタブシート_定義 In mタブボタン定義List(Iタブ定義).タブシート_定義
                If 前に戻る画面情報.MinorNo <> xtabシート定義.MinorNo Then Continue For
                If is遷移予定の画面が他のPCでロックされているか(前に戻る画面情報.MinorNo, xtabシート定義.Text) Then Exit Sub
            Next
        Next

        Dim cp現在の画面 As cRunPage = New cRunPage(Run.MajorNo, Run.MinorNo, Run.PageNo)
        ' The current page goes onto the forward stack before the back entry is popped. This lets
        ' 進む return to exactly where the user was.
        m履歴ボタン_進むリスト.Push(cp現在の画面)
        ' Forward is usable as soon as its stack holds one entry.
        mタブボタン_進む.Enabled = True
        mタブボタン_進む.Refresh()

        'if [履歴ボタン_戻るリスト] の一番うえ
        Dim cp戻る画面 As cRunPage = m履歴ボタン_戻るリスト.Pop

        '画面遷移 使用 履歴ボタン_戻るリスト()での遷移
        Run.DispatchPage(cp戻る画面.MajorNo, cp戻る画面.MinorNo, cp戻る画面.PageNo, True)

        'if [履歴ボタン_戻るリスト] が空ならば
        '履歴_戻る は使用不可

        If m履歴ボタン_戻るリスト.Count = 0 Then
            mタブボタン_戻る.Enabled = False
            mタブボタン_戻る.Refresh()
        End If
    End Sub

    'タブボタン_進むボタンをクリックし、画面を遷移する。
    Private Sub Myタブボタン_進むClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '履歴ボタン_戻るリスト の一番上を 履歴ボタン_戻るリスト　入れる
        '［履歴ボタン_進むリスト］ の一番うえを取る
        Dim 次に進む画面情報 As cRunPage = m履歴ボタン_進むリスト.Peek
        ' Mirror of the back handler: the same lock check first, then the current page goes onto
        ' the back stack and the target is popped from the forward stack.
        For Iタブ定義 As Integer = 0 To mタブボタン定義List.Length - 1
            If mタブボタン定義List(Iタブ定義).MajorNo <> 次に進む画面情報.MajorNo Then Continue For
            For Each xtabシート定義 As cタブシート_定義 In mタブボタン定義List(Iタブ定義).タブシート_定義
                If 次に進む画面情報.MinorNo <> xtabシート定義.MinorNo Then Continue For
                If is遷移予定の画面が他のPCでロックされているか(次に進む画面情報.MinorNo, xtabシート定義.Text) Then Exit Sub
            Next
        Next

        Dim cp現在の画面 As cRunPage = New cRunPage(Run.MajorNo, Run.MinorNo, Run.PageNo)
        m履歴ボタン_戻るリスト.Push(cp現在の画面)

        mタブボタン_戻る.Enabled = True
        mタブボタン_戻る.Refresh()

        Dim cp進む画面 As cRunPage = m履歴ボタン_進むリスト.Pop
        Run.DispatchPage(cp進む画面.MajorNo, cp進む画面.MinorNo, cp進む画面.PageNo, True)
        If m履歴ボタン_進むリスト.Count = 0 Then
            mタブボタン_進む.Enabled = False
            mタブボタン_進む.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' A new navigation pushes the page being left and clears the forward stack. A forward history
    ''' that no longer follows from the current page can never be replayed.
    ''' </summary>
    Public Sub Setタブボタン_戻る_ページ情報(ByVal i現ページ情報 As cRunPage)
        m履歴ボタン_戻るリスト.Push(i現ページ情報)
        mタブボタン_戻る.Enabled = True
        mタブボタン_戻る.Refresh()

        ' Clearing forward here means 進む only replays pages that were left through 戻る.
        m履歴ボタン_進むリスト.Clear()
        mタブボタン_進む.Enabled = False
        mタブボタン_進む.Refresh()
    End Sub

    ''' <summary>
    ''' Empties both stacks and disables both buttons; the mode-switch handler calls it once the new
    ''' mode flag is set.
    ''' </summary>
    Private Sub resetタブボタン_戻る進む_ボタン()
        m履歴ボタン_戻るリスト.Clear()
        mタブボタン_戻る.Enabled = False
        mタブボタン_戻る.Refresh()

        m履歴ボタン_進むリスト.Clear()
        mタブボタン_進む.Enabled = False
        mタブボタン_進む.Refresh()
    End Sub

#End Region

    ''' <summary>
    ''' メール着信モードによって日常業務ボタンの表示を切り替える 
    ''' </summary>
    Public Sub Myタブボタン_メールアイコン表示()

        ' Nothing is done before the definitions exist or while the TOP画面 is shown.
        If Run.MajorNo = en.タブボタン_番号.TOP画面 Then Exit Sub
        If mタブボタン定義List Is Nothing Then Exit Sub

        For Each xtabボタン定義 As cタブボタン_定義 In mタブボタン定義List
            ' tabID、アイコン付
            With xtabボタン定義
                If .MajorNo = en.タブボタン_番号.日常業務 OrElse .MajorNo = en.タブボタン_番号.フロント業務 Then

                    ' Both mail modes share the focus and select images and differ only in the
                    ' normal image. The first 日常業務 or フロント業務 definition is updated, and then the
                    ' loop stops.
                    If fc._メール着信モード = FCLib.en.メール着信モード.メールモード Then

                        .タブボタン._Myイメージ_通常 = My.Resources.V6_タブボタン_k5_日常業務_通常_メール受信
                        .タブボタン._Myイメージ_フォーカス = My.Resources.V6_タブボタン_k5_日常業務_MO_メール
                        .タブボタン._Myイメージ_選択 = My.Resources.V6_タブボタン_k5_日常業務_選択_メール
                        .タブボタン.Refresh()

                    ElseIf fc._メール着信モード = FCLib.en.メール着信モード.表示なしのメールモード Then
                        .タブボタン._Myイメージ_通常 = My.Resources.V6_タブボタン_k5_日常業務_通常＿メール
                        .タブボタン._Myイメージ_フォーカス = My.Resources.V6_タブボタン_k5_日常業務_MO_メール
                        .タブボタン._Myイメージ_選択 = My.Resources.V6_タブボタン_k5_日常業務_選択_メール
                        .タブボタン.Refresh()

                    Else
                        .タブボタン._Myイメージ_通常 = My.Resources.V6_タブボタン_k5_日常業務
                        .タブボタン._Myイメージ_フォーカス = My.Resources.V6_タブボタン_k5_日常業務_MO
                        .タブボタン._Myイメージ_選択 = My.Resources.V6_タブボタン_k5_日常業務_選択


                        ' The mail flag is cleared only in the no-mail case. The mail cases leave
                        ' it as it is.
                        .タブボタン._MyIsメールアイコン付き = False
                        .タブボタン.Refresh()

                    End If
                    Exit For
                End If
            End With
        Next

    End Sub


    ''' <summary>
    ''' True only while mCashManager.自動キャッシュ更新 runs inside the timer handler, and the time refresh
    ''' in the same tick is skipped while it is set.
    ''' </summary>
    Private mIsキャッシュ更新中 As Boolean

    Property Isキャッシュ更新中() As Boolean
        Get
            Return mIsキャッシュ更新中
        End Get
        Set(value As Boolean)
            mIsキャッシュ更新中 = value
        End Set
    End Property

    Public Property Pauseキャッシュ更新() As Boolean = False

    ''' <summary>
    ''' Last clock value, taken from the server or the local clock. Comparing its hour and minute
    ''' with now refreshes it at most once per minute.
    ''' </summary>
    Dim mTime As Date

    ''' <summary>
    ''' Timer tick: redraws the clock when the minute text changes, refreshes the mail icon, then,
    ''' unless paused or the database lock is held, runs a requested cache update and refreshes
    ''' mTime.
    ''' </summary>
    Public Sub Myタブボタン_時刻表示(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The ja-JP culture keeps the format stable, for example "03月05日 14:07".
        Dim x時間文字列 As String = Now.ToString("MM月dd日 HH:mm", mJP_Culture)

        With mタブボタン_時計
            ' The clock is redrawn only when the minute text changes, so ticks within the same
            ' minute cost no repaint.
            If ._My文字列 = x時間文字列 Then
            Else
                ._MyIs時刻表示 = True
                ._My文字列 = x時間文字列
                ._Myキャプション_フォント名 = "ＭＳ ゴシック"
                ._Myキャプション_フォントサイズ = 11
                If 2 < InStr(x時間文字列, "月") Then
                    ._Myキャプション_微調整_x座標 = 0
                Else
                    ._Myキャプション_微調整_x座標 = -4
                End If
                .Refresh()
            End If
        End With
        '---------------------------------------------------
        ' 右上のメールアイコンの更新を行う
        '---------------------------------------------------
        Myタブボタン_メールアイコン表示()

        ' Pausing skips only the cache work. The clock and mail icons above still update.
        If Pauseキャッシュ更新 Then
            Exit Sub
        End If
        ' While cAdo.Isロック中 is set, both the cache update and the time refresh wait for a later
        ' tick.
        If cAdo.Isロック中 Then
            'ロック されている場合、		キャッシュ更新 は行わない

        Else
            ' The forced flag is cleared before the update runs, so a request raised during the
            ' update is handled on a later tick.
            If Run.メインフレームForm.Is強制キャッシュ Then
                Isキャッシュ更新中 = True
                Run.メインフレームForm.Is強制キャッシュ = False
                Debug.Print("自動キャッシュ更新呼び出し " & CStr(fc.d日付関係.当日(False)) & " 保険者:" & mCashManager.IsCash更新あり_保険者情報.ToString)
                mCashManager.自動キャッシュ更新()
                Isキャッシュ更新中 = False
            End If
            ' The time source is refreshed when it is unset or when the minute has changed.
            If Isキャッシュ更新中 = False AndAlso (isNullDate(mTime) OrElse (fc.d日付関係.時間HM(mTime, False) <> fc.d日付関係.時間HM(fc.d日付関係.当日(False), False))) Then
                ' １分毎に更新
                If PropIni.IsDebug_サーバーの時刻を参照しない Then
                    ' The debug setting takes the local clock; otherwise the server's GetDate() is
                    ' read through the cache read connection below.
                    mTime = fc.d日付関係.当日(False)
                Else
                    Dim ado1 As cAdo
                    For Each ado1 In New SelectSQL("", "GetDate() As DateTime1", "", "", fc.__キャッシュ読込み専用_AdoObj)
                        mTime = ado1.GetDate("DateTime1")
                    Next
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' タブボタン時刻
    ''' </summary>
    Private Sub Myタブボタン_時計Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The clock button leads to page 0 of 日常業務 / デイスケジュール in every mode.
        Dim i遷移先MajorNo As en.タブボタン_番号 = en.タブボタン_番号.日常業務
        Dim i遷移先MinorNo As en.タブシート_番号 = en.タブシート_番号.日常業務_デイスケジュール
        If fc.Is居住モード Then
        End If
        DispatchPage(i遷移先MajorNo, i遷移先MinorNo, 0, False)

    End Sub

    ''' <summary>
    ''' クリックの動作を行う。
    ''' </summary>
    ''' <param name="sender">子供</param>
    ''' <param name="isCancel">Trueが返された場合キャンセル</param>
    Public Sub Myタブボタン_Clicking(ByVal sender As Object, ByRef isCancel As Boolean)

        ' A call that arrives while the client is already busy is cancelled outright.
        If クライアントClassの多重呼出し禁止 Then
            isCancel = True
            Exit Sub
        End If

        ' The current client screen can veto the move by setting isCancel.
        If (クライアントClass IsNot Nothing) Then
            クライアントClass.画面遷移_直前確認(isCancel)

            ' On cancel, the clicked tab button is redrawn as normal so it does not stay looking
            ' pressed.
            If isCancel = True Then
                If (TypeOf sender Is MyPictureタブボタン) Then
                    TryCast(sender, MyPictureタブボタン)._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
                    TryCast(sender, MyPictureタブボタン).Refresh()
                End If
            End If
        End If
        ''*	他のパソコンで、その画面	がログインしている場合

        For xIタブボタン As Integer = 0 To mタブボタン定義List.Length - 1
            ' The sender is matched against sheet controls only. A tab-button sender matches
            ' nothing, so only the checks above apply to it.
            For xIタブシート As Integer = 0 To mタブボタン定義List(xIタブボタン).タブシート_定義.Length - 1
                If sender.Equals(mタブボタン定義List(xIタブボタン).タブシート_定義(xIタブシート).タブシート) Then
                    ' 訪問看護医療_事業所情報_Check can refuse a sheet by MajorNo and MinorNo before its lock
                    ' is checked.
                    If mRun_Welnolio.訪問看護医療_事業所情報_Check(mタブボタン定義List(xIタブボタン).MajorNo, mタブボタン定義List(xIタブボタン).タブシート_定義(xIタブシート).MinorNo) = False Then
                        isCancel = True
                        Exit Sub
                    End If
                    If is遷移予定の画面が他のPCでロックされているか(mタブボタン定義List(xIタブボタン).タブシート_定義(xIタブシート).MinorNo, mタブボタン定義List(xIタブボタン).タブシート_定義(xIタブシート).Text) Then
                        isCancel = True
                        Exit Sub
                    End If
                    ' This leaves only the sheet loop. The outer loop goes on, but sheets of other
                    ' buttons are not bound on this display and cannot match.
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Handles HELP first. Otherwise it finds the clicked definition by its bound button and
    ''' navigates by MajorNo, except for the アサインPro slot in service-provision mode, which navigates
    ''' only with the beta flag and otherwise shows a message or starts the helper.
    ''' </summary>
    Private Sub Myタブボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' With debug and no Shift, or release with Shift, the flow goes on to the maintenance
        ' dialog. Otherwise the support page opens in the browser. Release builds also ask for the
        ' admin password first.
        If sender.Equals(mタブボタン_HELP) Then
            ' The current client is told the move was cancelled before any HELP action runs.
            If クライアントClass IsNot Nothing Then クライアントClass.bc画面遷移がキャンセルされた()

            If fc._IsDebug AndAlso My.Computer.Keyboard.ShiftKeyDown = False Then
                'デバッグ版でシフトキーを押してない
            ElseIf fc._IsDebug = False AndAlso My.Computer.Keyboard.ShiftKeyDown = True Then
                'リリース版かつシフトキーを押してる
            Else
                fc.aシステム関係.ブラウザをIE限定で開く("http://www.vendor-support.example/support/")
                Exit Sub
            End If
            ' dr starts as OK, so debug builds reach the maintenance dialog without the password
            ' dialog.
            Dim dr As DialogResult = DialogResult.OK
            If fc._IsDebug = False Then
                Dim dlg管理者 As New dlg管理者モード_ログイン
                dlg管理者.PasswordTextBox.Focus()
                dr = dlg管理者.ShowDialog(クライアントForm)
                dlg管理者.Dispose()
            End If
            If dr = DialogResult.OK Then
                ' Shown modeless, with the server and database names of the current login.
                Dim newDBメンテナンス As New dlgDBメンテナンス
                With newDBメンテナンス
                    dlgDBメンテナンス.Is初回起動済み = True
                    .ログイン_コンピュータ名 = PropRes.SQL_ServerName
                    .ログイン_データベース名 = PropRes.SQL_DbName
                    .Show()
                End With
            End If
            Exit Sub
        End If

        For I番号 As Integer = 0 To mタブボタン定義List.Length - 1
            ' A Nothing sender is not skipped, so it acts on the first definition in the list.
            If sender Is Nothing Then
            ElseIf sender.Equals(mタブボタン定義List(I番号).タブボタン) = False Then
                Continue For
            End If

            'sender が 選択された　ボタンのタブ
            If fc.Isサービス提供モード AndAlso mタブボタン定義List(I番号).MajorNo = en.タブボタン_番号.アサインPro Then
                ' Without the beta flag the button does not navigate: it is drawn back as normal,
                ' and then either the free-edition message or ヘルパーアサインの起動 follows.
                If K_管理情報Provider.IsアサインProベータ Then
                    タブボタンのMajorNoによる遷移(mタブボタン定義List(I番号).MajorNo)
                Else
                    mタブボタン定義List(I番号).タブボタン._Myボタンタイプ = FCLib.en.ButtonType.押しボタン
                    mタブボタン定義List(I番号).タブボタン._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
                    mタブボタン定義List(I番号).タブボタン.Refresh()
                    If m認証.Is居宅版Free版 Then
                        MsgBox("フリー版につきご利用できません。")
                    Else
                        ヘルパーアサインの起動()
                    End If
                End If
            Else
                '*	それ以外（各種）
                タブボタンのMajorNoによる遷移(mタブボタン定義List(I番号).MajorNo)

            End If
            ' Only the first definition bound to the sender is handled.
            Exit For
        Next
    End Sub


    ''' <summary>
    ''' MajorNoによる遷移
    ''' </summary>
    ''' <param name="major"></param>
    Public Sub タブボタンのMajorNoによる遷移(ByVal major As en.タブボタン_番号)
        Dim minor As en.タブシート_番号

        ' TOP is only a starting value. It is replaced by the button's first or 一覧 sheet once the
        ' major is found.
        minor = en.タブシート_番号.TOP

        タブボタンのMajorNoによる遷移_Sub(major, minor)

    End Sub

    ''' <summary>
    ''' Both arguments are ByRef and are overwritten: major with the fallback when it is unknown,
    ''' minor with the chosen sheet. The button is marked selected before dispatch.
    ''' </summary>
    Private Sub タブボタンのMajorNoによる遷移_Sub(ByRef major As en.タブボタン_番号, ByRef minor As en.タブシート_番号)
        Dim xis有効なmajor = False
        For Each xtabボタン As cタブボタン_定義 In mタブボタン定義List
            If major = xtabボタン.MajorNo Then
                xis有効なmajor = True
                Exit For
            End If
        Next

        ' An unknown major falls back to 利用者情報. If that button is missing as well, nothing is
        ' dispatched.
        If xis有効なmajor = False Then
            major = en.タブボタン_番号.利用者情報
        End If

        Dim ioPageNo As Integer = 0

        For Iタブ定義 As Integer = 0 To mタブボタン定義List.Length - 1
            If mタブボタン定義List(Iタブ定義).MajorNo <> major Then Continue For
            'major で選択されたtabボタン定義_要素参照	[mタブボタン定義List]
            With mタブボタン定義List(Iタブ定義)
                If .MajorNo = en.タブボタン_番号.日常業務 OrElse .MajorNo = en.タブボタン_番号.フロント業務 Then
                    ' Opening 日常業務 marks mail as seen by switching to the no-display mail mode,
                    ' unless the mode is 非初期化.
                    If fc._メール着信モード <> FCLib.en.メール着信モード.非初期化 Then
                        fc._メール着信モード = FCLib.en.メール着信モード.表示なしのメールモード
                    End If
                End If
                ' The target button must have at least one sheet here.
                minor = .タブシート_定義(0).MinorNo
                ' Example: with this ini setting on, major 請求 goes to 請求_履歴一覧; with it off, to
                ' 請求_TOP. Here the first 一覧 sheet wins.
                If PropIni.Isタブボタンのデフォルト移動先は一覧表示 Then
                    For Each xtabシート定義 As cタブシート_定義 In .タブシート_定義
                        If (xtabシート定義.Is一覧タブ) Then
                            minor = xtabシート定義.MinorNo
                            Exit For
                        End If
                    Next
                End If
                ' タブボタン is Nothing until a layout has bound the definition to a slot.
                If .タブボタン IsNot Nothing Then
                    With .タブボタン
                        ._Myボタンタイプ = FCLib.en.ButtonType.押しボタン
                        ._Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択
                        .Refresh()
                    End With
                End If

                ' The same last-page rule applies as for a sheet click.
                If minor = en.タブシート_番号.日常業務_TOP_予定表 Then
                    ioPageNo = PropIni.画面_予定表_前回表示していたページ番号
                    ' Example: saved page 2 with login id "Admin" gives page 0; saved page 2 with
                    ' any other id stays 2; any other saved page is used as is.
                    If ioPageNo = 2 Then
                        If LCase("admin") = LCase(PropRes.LoginUserId) Then
                            ioPageNo = 0
                        End If
                    End If
                End If
                ' ioPageNo is 0 unless the 予定表 rule above set it.
                DispatchPage(.MajorNo, minor, ioPageNo, False)
            End With
            Exit For
        Next
    End Sub

    ''' <summary>
    ''' ヘルパーアサインプロジェクトを起動する
    ''' </summary>
    Public Sub ヘルパーアサインの起動()
        Dim isヘルパーアサイン認証 As Boolean = m認証.Isヘルパーアサイン認証
        ' The trial mode is refused even when the option is certified.
        If isヘルパーアサイン認証 = False OrElse fc.Is体験版ボタン押下による体験版モード Then
            MsgBox("ヘルパーアサインはファーストケアのオプション製品です。" & vbCr &
                   "ご利用いただくには、別途お申込みが必要です。" & vbCr &
                   "体験される場合は、弊社営業部までご連絡ください。" & vbCr &
                   "　　　　　　営業部：０００-１２３-４５６７")
        Else
            Dim fileName As String

            ' The command line is built relative to the running executable's path and carries the
            ' login id.
            fileName = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(String.Format("helper.exe -0 {0} -ha4649", PropRes.LoginUserId))
            fc.aシステム関係.プログラムの起動(fileName, False, AppWinStyle.NormalFocus)
        End If

    End Sub

    ''' <summary>
    ''' モード変更に合わす
    ''' </summary>    
    Public Sub タブボタン_モード切替_再表示()
        ' This does nothing before the controls have been created.
        If mタブボタン_モード切替 IsNot Nothing Then
            ' Only the normal and disabled pictures follow the mode; the focus and click pictures
            ' were set once at creation and are shared.
            With mタブボタン_モード切替
                If fc.Is居宅支援モード Then
                    ._Myイメージ_通常 = My.Resources.V5_モード_支援
                    ._Myイメージ_無効 = My.Resources.V5_モード_支援
                ElseIf fc.Isサービス提供モード Then
                    fc.Isサービス提供モード = True
                    ._Myイメージ_通常 = My.Resources.V5_モード_提供
                    ._Myイメージ_無効 = My.Resources.V5_モード_提供
                ElseIf fc.Is居住モード Then
                    ._Myイメージ_通常 = My.Resources.V5_モード_居住
                    ._Myイメージ_無効 = My.Resources.V5_モード_居住
                End If

                .Refresh()
            End With
            ' In 居住 mode every slot takes the 居住 pictures, and slot 2 needs no separate handling
            ' because the 居住 arrays already hold 入居管理 there.
            If fc.Is居住モード Then
                '____________________________________________________________________________________
                ' 居住モードの場合
                For I番号 As Integer = 0 To mタブボタン_利用者情報から維持管理まで.Count - 1
                    With mタブボタン_利用者情報から維持管理まで(I番号)
                        ._Myイメージ_通常 = wタブボタン_通常_居住(I番号)
                        ._Myイメージ_フォーカス = wタブボタン_フォーカス_居住(I番号)
                        ._Myイメージ_クリック = wタブボタン_クリック_居住(I番号)

                        ._Myイメージ_選択 = wタブボタン_選択_居住(I番号)
                        ._Myイメージ_無効 = wタブボタン_無効_居住(I番号)
                    End With
                Next
            Else
                ' The 居宅 arrays are restored first, then slot 2 alone is overridden for the mode.
                ' These loops do not repaint the slots.
                For I番号 As Integer = 0 To mタブボタン_利用者情報から維持管理まで.Count - 1
                    With mタブボタン_利用者情報から維持管理まで(I番号)
                        ._Myイメージ_通常 = wタブボタン_イメージ_通常(I番号)
                        ._Myイメージ_フォーカス = wタブボタン_イメージ_フォーカス(I番号)
                        ._Myイメージ_クリック = wタブボタン_イメージ_クリック(I番号)

                        ._Myイメージ_選択 = wタブボタン_イメージ_選択(I番号)
                        ._Myイメージ_無効 = wタブボタン_イメージ_無効(I番号)
                    End With
                Next
                ' Slot 2 is set to the アセスメント pictures again and repainted, which the loop above
                ' does not do.
                If fc.Is居宅支援モード Then
                    With mタブボタン_アセスメント
                        ._Myイメージ_通常 = My.Resources.V6_タブボタン_k2_アセスメント
                        ._Myイメージ_フォーカス = My.Resources.V6_タブボタン_k2_アセスメント_MO
                        ._Myイメージ_クリック = My.Resources.V6_タブボタン_k2_アセスメント_クリック

                        ._Myイメージ_選択 = My.Resources.V6_タブボタン_k2_アセスメント_選択
                        ._Myイメージ_無効 = My.Resources.V6_タブボタン_k2_アセスメント_無効
                        .Refresh()
                    End With
                ElseIf fc.Isサービス提供モード Then
                    With mタブボタン_アセスメント
                        ' Only the first row of K_管理情報 is read. With no rows, slot 2 keeps the
                        ' アセスメント images set by the loop above.
                        For Each xAdo As cAdo In New SelectAll("K_管理情報", "", "", Nothing)
                            ' A column value of exactly "1" selects the アサインPro pictures; any
                            ' other value selects the HA pictures.
                            If xAdo.GetString("アサインProベータ").Equals("1") Then
                                ._Myイメージ_通常 = My.Resources.V6_タブボタン_kA_アサインPro
                                ._Myイメージ_フォーカス = My.Resources.V6_タブボタン_kA_アサインPro_MO
                                ._Myイメージ_クリック = My.Resources.V6_タブボタン_kA_アサインPro_クリック

                                ._Myイメージ_選択 = My.Resources.V6_タブボタン_kA_アサインPro_選択
                                ._Myイメージ_無効 = My.Resources.V6_タブボタン_kA_アサインPro_無効
                            Else
                                ._Myイメージ_通常 = My.Resources.V6_タブボタン_k2_HA
                                ._Myイメージ_フォーカス = My.Resources.V6_タブボタン_k2_HA_MO
                                ._Myイメージ_クリック = My.Resources.V6_タブボタン_k2_HA_クリック

                                ._Myイメージ_選択 = My.Resources.V6_タブボタン_k2_HA_クリック
                                ._Myイメージ_無効 = My.Resources.V6_タブボタン_k2_HA_無効
                            End If
                            Exit For
                        Next
                        ' Only slot 2 is refreshed here. The other buttons repaint at their next
                        ' refresh.
                        .Refresh()
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' モード切替えボタンClick
    ''' </summary>
    Private Sub Myモード切替えボタン_Clicking(ByVal sender As Object, ByRef isCancel As Boolean)
        ' Permission checks depend on the mode being left. The shared screen-change checks run
        ' only after they pass.
        If fc.Is居宅支援モード Then
            ' Leaving 居宅支援 is refused with message 3212 when fc_.Is居宅介護支援のみ holds, unless the
            ' debug 高齢者住宅 certification is on. A 居住 user under that certification passes with no
            ' further check; otherwise a non-admin needs IsUserRunNot43.
            If fc_.Is居宅介護支援のみ AndAlso PropIni.IsDebug_高齢者専用住宅版_認証済み = False Then
                PropMsg.Show("3212", MsgBoxStyle.OkOnly, "")
                isCancel = True
                Exit Sub
            ElseIf PropIni.IsDebug_高齢者専用住宅版_認証済み AndAlso PropRes.IsUser居住モード Then

            ElseIf PropRes.IsUserAdmin = False AndAlso PropRes.IsUserRunNot43 = False Then
                MsgBox(PropRes.LoginUserName & "さん は、「サービス提供」の権限が無いので切り替えられません。")
                isCancel = True
                Exit Sub
            End If

        End If
        ' Mirror of the block above for leaving サービス提供, with message 3211 and the IsUserRun43
        ' permission.
        If fc.Isサービス提供モード Then
            If fc_.Isサービス提供のみ AndAlso PropIni.IsDebug_高齢者専用住宅版_認証済み = False Then
                PropMsg.Show("3211", MsgBoxStyle.OkOnly, "")
                isCancel = True
                Exit Sub
            ElseIf PropIni.IsDebug_高齢者専用住宅版_認証済み AndAlso PropRes.IsUser居住モード Then
                'OK
            ElseIf PropRes.IsUserAdmin = False AndAlso PropRes.IsUserRun43 = False Then
                MsgBox(PropRes.LoginUserName & "さん は、「居宅介護支援」の権限が無いので切り替えられません。")
                isCancel = True
                Exit Sub
            End If

        End If
        '__________________________________________________________________________________
        '  画面遷移の前処理
        Myタブボタン_Clicking(sender, isCancel)
    End Sub

    ''' <summary>
    ''' Asks for the new mode, sets the mode flag, refreshes the mode pictures and icon, clears the
    ''' history, refreshes the user list, adjusts Run.PageNo for a few sheets, renews the 保険外
    ''' service list and dispatches the current page again under the new mode.
    ''' </summary>
    Private Sub Myモード切替えボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The 高齢者住宅 edition offers a three-way dialog. Otherwise the switch toggles between 居宅支援
        ' and サービス提供; in 居住 mode without that edition no dialog is shown and the rest of the
        ' method runs with the mode unchanged.
        If fc.Is高齢者住宅版_認証済み Then
            Dim dlg As dNew業務切替_支援提供住居 = New dNew業務切替_支援提供住居
            If dlg.ShowDialog = DialogResult.Cancel Then
                If クライアントClass IsNot Nothing Then クライアントClass.bc画面遷移がキャンセルされた()
                Exit Sub
            Else
                ' モード変更する
                Dim xボタン As MyPictureボタン = DirectCast(sender, MyPictureボタン)
                With xボタン
                    ' The dialog reports the choice through its shared properties, which are read
                    ' after it closes.
                    If dNew業務切替_支援提供住居.Is選択_支援モードへ Then
                        fc.Is居宅支援モード = True

                    ElseIf dNew業務切替_支援提供住居.Is選択_提供モードへ = True Then
                        If fc._IsDebug Then
                            ' 利用管理の遷移
                            If fc.Is居住モード AndAlso Run.MajorNo = en.タブボタン_番号.利用管理 Then
                                ' This runs while the old mode flag is still set, because the new
                                ' flag is assigned only afterwards.
                                If Isタブシート_ログインユーザー_表示権限(en.タブシート_番号.利用管理_居住利用) Then
                                    '___________________________________________________________________________
                                    ' 実績管理遷移に変更
                                    Run.MajorNo = en.タブボタン_番号.実績管理
                                    Run.MinorNo = en.タブシート_番号.利用管理_居住利用
                                End If
                            End If
                        End If
                        fc.Isサービス提供モード = True
                    ElseIf dNew業務切替_支援提供住居.Is選択_居住モードへ = True Then
                        If fc._IsDebug Then
                            ' 実績管理の遷移
                            If fc.Isサービス提供モード AndAlso Run.MajorNo = en.タブボタン_番号.実績管理 Then
                                If Isタブシート_ログインユーザー_表示権限(en.タブシート_番号.利用管理_居住利用) Then
                                    '___________________________________________________________________________
                                    ' 利用管理遷移に変更
                                    Run.MajorNo = en.タブボタン_番号.利用管理
                                    Run.MinorNo = en.タブシート_番号.利用管理_居住利用
                                End If
                            End If
                        End If
                        fc.Is居住モード = True
                    End If
                    タブボタン_モード切替_再表示()
                End With
            End If
        ElseIf fc.Is居宅支援モード OrElse fc.Isサービス提供モード Then

            Dim dr As DialogResult = DialogResult.Cancel
            If fc.Is居宅支援モード Then
                dr = New d業務切替_支援提供().ShowDialog()
            ElseIf fc.Isサービス提供モード Then
                dr = New d業務切替_提供支援().ShowDialog()
            End If
            If dr = DialogResult.OK Then
                ' The flag flips to the other of the two modes; 居住 cannot be chosen from these
                ' dialogs.
                If fc.Is居宅支援モード Then
                    fc.Isサービス提供モード = True
                Else
                    fc.Is居宅支援モード = True
                End If
                タブボタン_モード切替_再表示()
            Else
                If クライアントClass IsNot Nothing Then クライアントClass.bc画面遷移がキャンセルされた()
                Exit Sub
            End If
        End If
        メインフレームForm.Icon = fc_.iアイコン関係.Getアイコン()
        '__________________________________________________
        ' 進む、戻る、をクリア
        resetタブボタン_戻る進む_ボタン()

        ' 利用者リストForm_モード変更による居住のみ制御 receives whether the new mode is 居住, and the list is then
        ' shown again.
        If 利用者リストForm IsNot Nothing AndAlso 利用者リストForm.Visible Then
            ' モード切替え時の利用者リストの処理
            利用者リストForm_モード変更による居住のみ制御(fc.Is居住モード)
            '利用者リストを再表示します
            Show利用者リスト(True)
        End If

        ' 業務モードが変わる時は、画面をに行くように変更
        If fc.Is居宅支援モード OrElse fc.Isサービス提供モード Then
            ' The 保険外 sheets return to their first page when switching into these modes.
            If Run.MinorNo = en.タブシート_番号.各種登録情報_保険外サービス _
                OrElse _
                Run.MinorNo = en.タブシート_番号.各種登録情報_旧保険外サービス Then
                Run.PageNo = 0 ' 居宅支援では第１ページに強制的に移動
            End If
        End If

        ' 居宅支援 に遷移する場合の処理
        If fc.Is居宅支援モード Then
            ' The small multi-function edition has no page 2 for 推移グラフ, so page 0 is shown
            ' instead.
            If Run.MinorNo = en.タブシート_番号.実績管理_推移グラフ Then
                If Run.PageNo = 2 Then
                    If fc.Is小規模多機能版_認証済み Then
                        '________________________________________________
                        '小規模は、利用者別推移グラフが表示されない
                        '0ページ目に切り替える
                        Run.PageNo = 0
                    End If
                End If

            End If
        End If

        m保険外サービスリスト.Renew保険外サービスリスト(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, True)

        ' Run.MajorNo, MinorNo and PageNo hold the page from before the switch, possibly remapped
        ' or reset to page 0 above, and are dispatched again under the new mode flags.
        DispatchPage(Run.MajorNo, Run.MinorNo, Run.PageNo, False)

    End Sub

#Region " 右クリックメニュー "


    ''' <summary>
    ''' 右クリックメニュー表示
    ''' </summary>
    Private Sub Myタブボタン_右Click_メニュー表示(ByVal sender As System.Object, ByVal x As Integer, ByVal y As Integer)
        ' 右Click押された場合、タブボタンのメニューを表示する
        Debug.Print("Myタブボタン_右Click")
        ' The menu is rebuilt on every right click from the current definitions. Hidden sheets are
        ' left out, and disabled ones are listed but greyed.
        For xIタブボタン As Integer = 0 To mタブボタン定義List.Length - 1
            If sender.Equals(mタブボタン定義List(xIタブボタン).タブボタン) Then
            Else
                Continue For
            End If
            '-------------------------------------------------------------------------------------
            If mタブボタン定義List(xIタブボタン).タブシート_定義 Is Nothing Then
                ' A button without sheets shows no menu.
                Exit For
            Else
                With m右クリックメニュー.Items
                    ' Clearing first drops the items left over from the previous button.
                    .Clear()

                    Dim myItemメニュー As ToolStripMenuItem
                    For Iタブシート定義 As Integer = 0 To mタブボタン定義List(xIタブボタン).タブシート_定義.Length - 1
                        ' TOPタブは、追加しない
                        If UCase(Trim(mタブボタン定義List(xIタブボタン).タブシート_定義(Iタブシート定義).Text)) = "TOP" Then Continue For
                        If mタブボタン定義List(xIタブボタン).タブシート_定義(Iタブシート定義).Isタブ表示 = False Then Continue For
                        myItemメニュー = New ToolStripMenuItem

                        With myItemメニュー
                            .Enabled = mタブボタン定義List(xIタブボタン).タブシート_定義(Iタブシート定義).Isタブ有効
                            .Name = mタブボタン定義List(xIタブボタン).タブシート_定義(Iタブシート定義).Text
                            .Size = New System.Drawing.Size(196, 22)
                            .Text = .Name
                            'セカンドタグ
                            .Tag = CStr(xIタブボタン)
                        End With
                        .Add(myItemメニュー)
                    Next

                End With

                ' Shown at the right-click position, relative to the clicked tab button.
                m右クリックメニュー.Show(mタブボタン定義List(xIタブボタン).タブボタン, New System.Drawing.Point(x, y))
            End If
        Next


    End Sub

    ''' <summary>
    ''' 右クリックメニューClick
    ''' </summary>
    Private Sub Myタブボタン_右クリックメニュー_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each myItemメニュー As ToolStripItem In CType(sender, ContextMenuStrip).Items
            ' Selected marks the item under the mouse when the strip is clicked; disabled items
            ' are ignored.
            If myItemメニュー.Selected And myItemメニュー.Enabled Then
                '-------------------------------------------------------------------------------------
                Dim xIタブボタン As Integer
                '別タブのTabIndexか
                Dim isオーナータブボタンが変わった As Boolean
                '_______________________________________________________________________________________________________
                Myタブボタン_Clicking(myItemメニュー.Text, isオーナータブボタンが変わった)
                If isオーナータブボタンが変わった = False Then
                    xIタブボタン = fc.ToInt(myItemメニュー.Tag, False)
                    ' Sheets are searched under the button recorded in the Tag, which can differ
                    ' from the current page's button.
                    For xIタブシート As Integer = 0 To mタブボタン定義List(xIタブボタン).タブシート_定義.Length - 1
                        ' Sheets are matched by caption text, so two sheets with the same text
                        ' under one button resolve to the first.
                        If mタブボタン定義List(xIタブボタン).タブシート_定義(xIタブシート).Text = myItemメニュー.Text Then
                            If is遷移予定の画面が他のPCでロックされているか(mタブボタン定義List(xIタブボタン).タブシート_定義(xIタブシート).MinorNo, mタブボタン定義List(xIタブボタン).タブシート_定義(xIタブシート).Text) Then Exit Sub
                            ' The definition's PageNo is dispatched, so the 予定表 last-page rule
                            ' used by sheet clicks does not apply here.
                            DispatchPage(mタブボタン定義List(xIタブボタン).MajorNo, mタブボタン定義List(xIタブボタン).タブシート_定義(xIタブシート).MinorNo, mタブボタン定義List(xIタブボタン).タブシート_定義(xIタブシート).PageNo, False)
                            Exit Sub
                        End If
                    Next
                End If
            End If
        Next
    End Sub

#End Region

    Public Function Get背景色と枠色(ByVal major As en.タブボタン_番号) As Color
        Return Run.Get背景色と枠色(major)
    End Function

    Public Function Get枠のみ背景Image(ByVal major As en.タブボタン_番号) As Image
        ' Nothing is returned before the first layout or for a MajorNo the current mode does not
        ' define.
        If mタブボタン定義List Is Nothing Then Return Nothing
        For Each xtabボタン As cタブボタン_定義 In mタブボタン定義List
            If xtabボタン.MajorNo = major Then
                Return xtabボタン.背景_Image
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Unlike Get枠のみ背景Image, this has no Nothing check and needs the definitions to have been
    ''' built.
    ''' </summary>
    Public Function GetTOP画面背景Image(ByVal major As en.タブボタン_番号) As Image
        For Each xtabボタン As cタブボタン_定義 In mタブボタン定義List
            If xtabボタン.MajorNo = major Then
                Return xtabボタン.TOP画面_Image_背景
            End If
        Next
        Return Nothing
    End Function

    Public Function Get機能説明Image(ByVal minor As en.タブシート_番号) As Image
        ' Searches every button, not only the current one, and ignores visibility. Most sheets
        ' carry no description image, so Nothing is also returned for them.
        For Each xtabボタン定義 As cタブボタン_定義 In mタブボタン定義List
            If xtabボタン定義.タブシート_定義 IsNot Nothing Then
                For Each xtabシート定義 As cタブシート_定義 In xtabボタン定義.タブシート_定義
                    If xtabシート定義.MinorNo = minor Then Return xtabシート定義.TOP画面_Image_機能説明
                Next
            End If
        Next
        Return Nothing
    End Function

    Public Function IsAdmin権限() As Boolean
        With ud
            ' Admin is the login id "admin", compared case-insensitively, or the admin permission
            ' flag.
            If "admin" = LCase(.SyokuinCode) Then
                Return True
            ElseIf .Is権限_Admin Then
                Return True
            End If
            Return False
        End With
    End Function

    ''' <summary>
    ''' タブボタン_ログインユーザー_表示権限
    ''' </summary>
    ''' <param name="major"></param>
    Public Function Isタブボタン_ログインユーザー_表示権限(ByVal major As en.タブボタン_番号) As Boolean
        ' Every button is visible. Only the enabled check below restricts access.
        Return True
    End Function

    ''' <summary>
    ''' タブボタン_ログインユーザー_有効権限
    ''' </summary>
    ''' <param name="major"></param>
    Public Function Isタブボタン_ログインユーザー_有効権限(ByVal major As en.タブボタン_番号) As Boolean
        ' Admin opens every button. Any MajorNo not listed below returns False.
        If IsAdmin権限() Then Return True
        With ud
            ' Admin returns before this Select, so these cases decide for non-admins only.
            Select Case major
                Case en.タブボタン_番号.お知らせ : Return True
                Case en.タブボタン_番号.利用者情報
                    If fc.Is居住モード Then
                        Return PropRes.IsUserTab居住者
                    Else
                        Return True
                    End If
                Case en.タブボタン_番号.アセスメント : Return True
                Case en.タブボタン_番号.居宅サービス計画 : Return True
                Case en.タブボタン_番号.予定管理 : Return True
                Case en.タブボタン_番号.日常業務 : Return True
                Case en.タブボタン_番号.実績管理 : Return True
                Case en.タブボタン_番号.請求 : Return PropRes.請求権限.Can請求管理
                Case en.タブボタン_番号.各種登録情報 : Return True
                Case en.タブボタン_番号.維持管理 : Return True
                ' The 居住 buttons read their permission from ud, loaded by the last layout; the
                ' other buttons read PropRes or return True.
                Case en.タブボタン_番号.入居状況管理 : Return .Is権限_入居状況管理
                Case en.タブボタン_番号.健康管理 : Return .Is権限_健康管理
                Case en.タブボタン_番号.フロント業務 : Return True
                Case en.タブボタン_番号.利用管理 : Return .Is権限_利用管理
                Case en.タブボタン_番号.アサインPro : Return True
            End Select
            Return False
        End With
    End Function

    ''' <summary>
    ''' This replaces the first sheet with the 予定表 TOP and inserts 連絡メール at index 1, carrying the
    ''' mode's original TOP number. A 7-sheet list becomes 8. With the setting off, the list is
    ''' returned unchanged as a new array.
    ''' </summary>
    Private Function isDebug_日常業務_予定表追加(ByVal i日常業務_タブシートリスト() As cタブシート_定義) As cタブシート_定義()
        Dim x As New List(Of cタブシート_定義)(i日常業務_タブシートリスト)
        If PropIni.IsDebug_日常業務_TOP画面は予定表 Then
            x.RemoveAt(0)
            x.Insert(0, New cタブシート_定義(en.タブシート_番号.日常業務_TOP_予定表, "TOP", False, 0, Nothing, Nothing))
            ' Example: the eight-sheet 居住 フロント業務 list becomes nine: 予定表 TOP, then 連絡メール as
            ' フロント業務_TOP, then ケア記録 through 外出外泊管理.
            If fc.Is居住モード Then
                x.Insert(1, New cタブシート_定義(en.タブシート_番号.フロント業務_TOP, "連絡メール", False, 0, My.Resources.BK_居住_J5_日常業務_機能説明, Nothing))
            ElseIf fc.Is居宅支援モード Then
                x.Insert(1, New cタブシート_定義(en.タブシート_番号.日常業務_TOP, "連絡メール", False, 0, My.Resources.BK_居宅_S5_日常業務_機能説明, Nothing))
            ElseIf fc.Isサービス提供モード Then
                x.Insert(1, New cタブシート_定義(en.タブシート_番号.日常業務_TOP, "連絡メール", False, 0, My.Resources.BK_居宅_T5_日常業務_機能説明, Nothing))
            End If
        End If
        Return x.ToArray
    End Function

    ''' <summary>
    ''' 有効
    ''' </summary>
    ''' <param name="minor"></param>
    ''' <remarks>
    ''' 最初は　TRUE で返す
    ''' </remarks>
    Function Isタブシート_ログインユーザー_有効権限(ByVal minor As en.タブシート_番号) As Boolean
        ' Cases that Return directly skip the admin override and the Brivaria and Welnolio hooks below.
        ' Only cases that assign isis有効 can still be changed by those later steps.
        Dim isis有効 As Boolean = True
        With ud
            Select Case minor
                '-------------------------------------------------------------------------------------
                Case en.タブシート_番号.利用者情報_TOP, _
                        en.タブシート_番号.利用者情報_基本, _
                        en.タブシート_番号.利用者情報_被保, _
                        en.タブシート_番号.利用者情報_公費, _
                        en.タブシート_番号.利用者情報_負担額, _
                        en.タブシート_番号.利用者情報_認定調査, _
                        en.タブシート_番号.利用者情報_注意事項, _
                        en.タブシート_番号.利用者情報_一覧
                    If fc.Is居住モード Then
                        '居住者は隠しタブ
                        isis有効 = PropRes.IsUserTab居住者
                    Else
                        isis有効 = True
                    End If
                    '-------------------------------------------------------------------------------------
                Case en.タブシート_番号.請求_国保連_データ出力  '  -- 請求管理_国保連請求
                    ' Billing sheets return their permission directly, so admin does not override
                    ' them. Example: an admin for whom Can請求管理_国保連請求 is False still gets a
                    ' disabled 国保連請求 sheet.
                    Return PropRes.請求権限.Can請求管理_国保連請求
                Case en.タブシート_番号.請求_包括支援_データ出力  '  -- 請求管理_包括請求
                    If fc.Is居宅支援モード = False Then Return False
                    Return PropRes.請求権限.Can請求管理_包括請求
                Case en.タブシート_番号.請求_利用者請求  '  -- 請求管理_利用者請求
                    ' Outside debug builds, 居宅支援 mode disables 利用者請求 here, and 売掛入金管理 below,
                    ' whatever the permission says.
                    If fc.Is居宅支援モード AndAlso fc._IsDebug = False Then Return False
                    Return PropRes.請求権限.Can請求管理_利用者請求
                Case en.タブシート_番号.請求_売掛入金管理  '  -- 請求管理_売掛入金管理
                    If fc.Is居宅支援モード AndAlso fc._IsDebug = False Then Return False
                    Return PropRes.請求権限.Can請求管理_売掛入金管理
                Case en.タブシート_番号.請求_医療保険請求  '  -- 請求管理_医療保険請求
                    If fc.Is居宅支援モード Or fc.Is居住モード Then Return False
                    Return PropRes.請求権限.Can請求管理_医療保険請求
                Case en.タブシート_番号.請求_TMS_アップロード  '  -- 請求管理_売上データ出力
                    Return PropRes.請求権限.Can請求管理_売上データ出力

                ' Applied in every mode, unlike the 利用管理 sheets below, which are limited to 居住.
                Case en.タブシート_番号.入居状況管理_TOP, _
                en.タブシート_番号.入居状況管理_問合せ管理, _
                en.タブシート_番号.入居状況管理_空部屋管理, _
                en.タブシート_番号.入居状況管理_部屋情報表示
                    isis有効 = PropRes.IsUserTab入居状況管理

                Case en.タブシート_番号.健康管理_TOP, _
                    en.タブシート_番号.健康管理_食事_水分摂取, _
                    en.タブシート_番号.健康管理_バイタル, _
                    en.タブシート_番号.健康管理_排泄管理, _
                    en.タブシート_番号.健康管理_経過記録

                    isis有効 = PropRes.IsUserTab健康管理

                Case en.タブシート_番号.利用管理_TOP, _
                    en.タブシート_番号.利用管理_居住利用
                    ' In the other modes these sheets keep the default True.
                    If fc.Is居住モード Then isis有効 = PropRes.IsUserTab利用管理
                Case en.タブシート_番号.実績管理_推移グラフ
                    ' Disabled only when all three 推移グラフ permissions are missing; any one of them
                    ' keeps the sheet enabled.
                    If PropRes.IsUser推移グラフ_利用者別 = False AndAlso PropRes.IsUser推移グラフ_事業者別 = False AndAlso PropRes.IsUser推移グラフ_自社実績推移 = False Then
                        isis有効 = False
                    End If
                Case en.タブシート_番号.実績管理_加算と表示, _
                    en.タブシート_番号.実績管理_ADL値一覧
                    ' False is returned only in service-provision mode, and only when the ini
                    ' setting is on.
                    If PropIni.IsDebug_提供_加減算設定画面を保留 Then If fc.Isサービス提供モード Then Return False
                    ' When the ini check does not return, the 加減算設定 permission decides, and admin
                    ' can still override it below.
                    isis有効 = PropRes.IsUser権限_加減算設定
                Case en.タブシート_番号.各種登録情報_職員
                    ' 職員情報を見れないため
                    isis有効 = PropRes.IsUserSyokuin

                ' These sheets are off for everyone except admin, who is turned back on by the
                ' override below.
                Case en.タブシート_番号.維持管理_ユーザログイン, _
                         en.タブシート_番号.維持管理_スマート伝送申込
                    isis有効 = False

                Case en.タブシート_番号.実績管理_アサインPro実績
                    Dim x As New cアサインPro_連携基本
                    isis有効 = x.Is権限_アサインPro連携()
            End Select
        End With

        ' Admin turns on any result assigned above. The 記録パッケージ check runs after this, so ユーザログイン
        ' stays disabled even for admin in that edition.
        If IsAdmin権限() Then isis有効 = True

        If m認証.Is記録パッケージ版 Then
            If minor = en.タブシート_番号.維持管理_ユーザログイン Then
                '-------------------------------------------------------------------------------------
                ' ユーザー
                isis有効 = False
            End If
        End If

        '-------------------------------------------------------------------------------------
        Brivaria_タブ有効権限設定(minor, isis有効)
        Welnolio_タブ有効権限設定(minor, isis有効)
        Return isis有効
    End Function

    ''' <summary>
    ''' 表示
    ''' 最初はTRUE で返す
    ''' </summary>
    ''' <param name="minor"></param>
    Function Isタブシート_ログインユーザー_表示権限(ByVal minor As en.タブシート_番号) As Boolean
        ' As in the enabled check, a direct Return bypasses the admin override and the Brivaria and
        ' Welnolio hooks. Sheets not listed start visible.
        Dim isis表示 As Boolean = True
        With ud
            Select Case minor
                Case en.タブシート_番号.実績管理_加算と表示
                    ' Hidden only in 居宅支援 mode of the small multi-function edition; other modes
                    ' fall through to the default.
                    If fc.Is居宅支援モード AndAlso fc.Is小規模多機能版_認証済み Then
                        Return False
                    Else
                        ' Ok
                    End If

                Case en.タブシート_番号.請求_包括支援_データ出力
                    ' Hidden in every mode of the small multi-function edition.
                    If fc.Is小規模多機能版_認証済み Then
                        Return False
                    Else
                        ' Ok
                    End If
                Case en.タブシート_番号.請求_売掛入金管理
                    ' The visibility of 売掛入金管理 depends only on the ini flag.
                    Return PropIni_.IsDebug_口座振替

            End Select
        End With

        If IsAdmin権限() Then isis表示 = True

        Brivaria_タブ表示権限設定(minor, isis表示)
        Welnolio_タブ表示権限設定(minor, isis表示)
        Return isis表示
    End Function

    Public Sub My日常業務_タブページ切替えボタン_Clicking(ByVal sender As Object, ByRef isCancel As Boolean)

    End Sub

    Public Sub My日常業務_タブページ切替えボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This flips the flag and rebuilds the current page's buttons and sheets.
        Is日常業務_通所介護専用タブシート_モード = Not Is日常業務_通所介護専用タブシート_モード

        タブシート表示(Run.MajorNo, Run.MinorNo)
    End Sub

    ''' <summary>
    ''' 選択されたタブボタンの表示タブ決定
    ''' </summary>
    ''' <param name="iMajorNo"></param>
    Private Function is日常業務_通所介護用タブ_表示可能(ByVal iMajorNo As en.タブボタン_番号) As Boolean

        ' Any other MajorNo returns False without loading the user.
        If iMajorNo = en.タブボタン_番号.日常業務 Then
        Else
            Return False
        End If

        '_________________________________________________________
        Dim ud As cデータ_ログイン = mCashManager.Get職員情報(PropRes.LoginUserId)
        ' Uses a freshly loaded local copy of the login user, not the module field ud.
        If ud.Is通所系サービスを含むログインユーザー AndAlso m認証.Is認証_通所系サービスあり Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Function is実績管理_通所介護用タブ_表示可能(ByVal iMajorNo As en.タブボタン_番号) As Boolean


        If iMajorNo = en.タブボタン_番号.実績管理 Then
        Else
            Return False
        End If
        Dim ud As cデータ_ログイン = mCashManager.Get職員情報(PropRes.LoginUserId)
        ' Same pattern as the 日常業務 check, but with the 15と78 user property.
        If ud.Is通所系サービスを含むログインユーザ_15と78のみ AndAlso m認証.Is認証_通所系サービスあり Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns True when the move must stop. The second lock registry is asked only if the first
    ''' allows the move, and a refusal shows the PC name together with the sheet caption.
    ''' </summary>
    Private Function is遷移予定の画面が他のPCでロックされているか(ByVal iMinorNo As en.タブシート_番号, ByVal iタブシート名 As String) As Boolean
        Dim xis遷移拒否 As Boolean = False
        ' Both registry checks receive xPC名, and the message shows whatever value they left in it.
        Dim xPC名 As String = ""

        ' Both lock registries must allow the move. Either one may fill in the PC name shown in
        ' the message.
        If MyLockScreen.Is画面遷移可能(iMinorNo, xPC名) AndAlso
                MyLockScreen_売掛入金管理画面用.Is画面遷移可能(iMinorNo, xPC名) Then
            'OK
        Else
            MsgBox("「" & iタブシート名 & "」は同時に複数のパソコンで使用できません。" & vbCr & vbCr & "現在、パソコン名【" & xPC名 & "】で使用中です。", MsgBoxStyle.Exclamation)
            ' Holding Shift while closing the message overrides the lock and allows the move.
            If My.Computer.Keyboard.ShiftKeyDown Then
                ' 強制起動の場合
                Return False
            Else

                ' Without Shift the move is refused.
                xis遷移拒否 = True
            End If
        End If
        Return xis遷移拒否
    End Function

    Public Function GetPreviousPage() As cRunPage
        ' Returns Nothing when there is no back history, instead of throwing like Peek.
        If m履歴ボタン_戻るリスト.Any = False Then
            Return Nothing
        Else
            Return m履歴ボタン_戻るリスト.Peek
        End If
    End Function
End Module
