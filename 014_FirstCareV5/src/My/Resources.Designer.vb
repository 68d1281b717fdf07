Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The program's resources (My/Resources.resx), looked up by name. Add a property per entry.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Partial Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("FirstCareV5.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  The database schema: a CREATE TABLE script of every table and column the program uses.
        '''</summary>
        Friend ReadOnly Property CreateTable_SQL_V6_居宅版() As String
            Get
                Return ResourceManager.GetString("CreateTable_SQL_V6_居宅版", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  An image entry: stored as the bytes of its picture file (blank placeholders on this machine).
        '''</summary>
        Private Function ImageOf(ByVal name As String) As Global.System.Drawing.Bitmap
            Dim bytes As Byte() = CType(ResourceManager.GetObject(name, resourceCulture), Byte())
            If bytes Is Nothing Then Return Nothing
            ' GDI+ reads the picture from its stream for the bitmap's whole life: the stream stays open.
            Return New Global.System.Drawing.Bitmap(New Global.System.IO.MemoryStream(bytes))
        End Function

        Friend ReadOnly Property BK_居住_J1_居住者情報_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居住_J1_居住者情報_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居住_J2_入居管理_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居住_J2_入居管理_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居住_J4_健康管理_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居住_J4_健康管理_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居住_J5_日常業務_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居住_J5_日常業務_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居住_J6_利用管理_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居住_J6_利用管理_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居住_J7_請求管理_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居住_J7_請求管理_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居住_J8_各種登録情報_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居住_J8_各種登録情報_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_S1_利用者情報_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_S1_利用者情報_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_S2_アセスメント_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_S2_アセスメント_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_S3_サービス計画_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_S3_サービス計画_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_S4_予定管理_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_S4_予定管理_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_S5_日常業務_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_S5_日常業務_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_S6_実績管理_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_S6_実績管理_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_S7_請求管理_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_S7_請求管理_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_S8_各種登録情報_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_S8_各種登録情報_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_T1_利用者情報_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_T1_利用者情報_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_T3_サービス計画_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_T3_サービス計画_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_T4_予定管理_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_T4_予定管理_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_T5_日常業務_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_T5_日常業務_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_T6_実績管理_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_T6_実績管理_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_T7_請求管理_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_T7_請求管理_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_居宅_T8_各種登録情報_機能説明() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_居宅_T8_各種登録情報_機能説明")
            End Get
        End Property

        Friend ReadOnly Property BK_支援_0_お知らせ_背景() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_支援_0_お知らせ_背景")
            End Get
        End Property

        Friend ReadOnly Property BK_支援_0_お知らせ_背景1() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_支援_0_お知らせ_背景1")
            End Get
        End Property

        Friend ReadOnly Property BK_支援_1_利用者情報_背景() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_支援_1_利用者情報_背景")
            End Get
        End Property

        Friend ReadOnly Property BK_支援_2_アセスメント_背景() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_支援_2_アセスメント_背景")
            End Get
        End Property

        Friend ReadOnly Property BK_支援_3_サービス計画_背景() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_支援_3_サービス計画_背景")
            End Get
        End Property

        Friend ReadOnly Property BK_支援_4_予定管理_背景() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_支援_4_予定管理_背景")
            End Get
        End Property

        Friend ReadOnly Property BK_支援_5_日常業務_背景() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_支援_5_日常業務_背景")
            End Get
        End Property

        Friend ReadOnly Property BK_支援_6_実績管理_背景() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_支援_6_実績管理_背景")
            End Get
        End Property

        Friend ReadOnly Property BK_支援_7_請求管理_背景() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_支援_7_請求管理_背景")
            End Get
        End Property

        Friend ReadOnly Property BK_支援_8_各種登録情報_背景() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("BK_支援_8_各種登録情報_背景")
            End Get
        End Property

        Friend ReadOnly Property Menu支援() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("Menu支援")
            End Get
        End Property

        Friend ReadOnly Property NetFax_button_active() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("NetFax_button_active")
            End Get
        End Property

        Friend ReadOnly Property NetFax_button_hover() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("NetFax_button_hover")
            End Get
        End Property

        Friend ReadOnly Property NetFax_button_normal() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("NetFax_button_normal")
            End Get
        End Property

        Friend ReadOnly Property NetFax_button_visited() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("NetFax_button_visited")
            End Get
        End Property

        Friend ReadOnly Property SDLargeIcon() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("SDLargeIcon")
            End Get
        End Property

        Friend ReadOnly Property SIDEボタン_bc_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("SIDEボタン_bc_MO")
            End Get
        End Property

        Friend ReadOnly Property SIDEボタン_bc_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("SIDEボタン_bc_クリック")
            End Get
        End Property

        Friend ReadOnly Property SIDEボタン_bc_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("SIDEボタン_bc_通常")
            End Get
        End Property

        Friend ReadOnly Property SIDEボタン_なし_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("SIDEボタン_なし_MO")
            End Get
        End Property

        Friend ReadOnly Property SIDEボタン_なし_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("SIDEボタン_なし_クリック")
            End Get
        End Property

        Friend ReadOnly Property SIDEボタン_なし_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("SIDEボタン_なし_通常")
            End Get
        End Property

        Friend ReadOnly Property SIDEボタン_選択リスト_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("SIDEボタン_選択リスト_通常")
            End Get
        End Property

        Friend ReadOnly Property SmartValderiaDescription() As String
            Get
                Return ResourceManager.GetString("SmartValderiaDescription", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property V5_HELP() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_HELP")
            End Get
        End Property

        Friend ReadOnly Property V5_HELP_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_HELP_MO")
            End Get
        End Property

        Friend ReadOnly Property V5_HELP_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_HELP_クリック")
            End Get
        End Property

        Friend ReadOnly Property V5_モード_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_モード_MO")
            End Get
        End Property

        Friend ReadOnly Property V5_モード_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_モード_クリック")
            End Get
        End Property

        Friend ReadOnly Property V5_モード_居住() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_モード_居住")
            End Get
        End Property

        Friend ReadOnly Property V5_モード_提供() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_モード_提供")
            End Get
        End Property

        Friend ReadOnly Property V5_モード_支援() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_モード_支援")
            End Get
        End Property

        Friend ReadOnly Property V5_戻る() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_戻る")
            End Get
        End Property

        Friend ReadOnly Property V5_戻る_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_戻る_MO")
            End Get
        End Property

        Friend ReadOnly Property V5_戻る_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_戻る_無効")
            End Get
        End Property

        Friend ReadOnly Property V5_現在時刻() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_現在時刻")
            End Get
        End Property

        Friend ReadOnly Property V5_現在時刻_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_現在時刻_MO")
            End Get
        End Property

        Friend ReadOnly Property V5_現在時刻_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_現在時刻_クリック")
            End Get
        End Property

        Friend ReadOnly Property V5_進む() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_進む")
            End Get
        End Property

        Friend ReadOnly Property V5_進む_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_進む_MO")
            End Get
        End Property

        Friend ReadOnly Property V5_進む_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V5_進む_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k0_お知らせ() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k0_お知らせ")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k0_お知らせ_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k0_お知らせ_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k0_お知らせ_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k0_お知らせ_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k0_お知らせ_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k0_お知らせ_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k0_お知らせ_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k0_お知らせ_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k1_利用者情報() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k1_利用者情報")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k1_利用者情報_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k1_利用者情報_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k1_利用者情報_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k1_利用者情報_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k1_利用者情報_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k1_利用者情報_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k1_利用者情報_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k1_利用者情報_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k1_居住者情報() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k1_居住者情報")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k1_居住者情報_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k1_居住者情報_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k1_居住者情報_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k1_居住者情報_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k1_居住者情報_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k1_居住者情報_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k1_居住者情報_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k1_居住者情報_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k2_HA() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k2_HA")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k2_HA_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k2_HA_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k2_HA_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k2_HA_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k2_HA_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k2_HA_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k2_アセスメント() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k2_アセスメント")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k2_アセスメント_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k2_アセスメント_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k2_アセスメント_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k2_アセスメント_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k2_アセスメント_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k2_アセスメント_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k2_アセスメント_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k2_アセスメント_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k3_サービス計画() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k3_サービス計画")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k3_サービス計画_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k3_サービス計画_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k3_サービス計画_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k3_サービス計画_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k3_サービス計画_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k3_サービス計画_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k3_サービス計画_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k3_サービス計画_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k4_予定管理() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k4_予定管理")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k4_予定管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k4_予定管理_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k4_予定管理_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k4_予定管理_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k4_予定管理_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k4_予定管理_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k4_予定管理_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k4_予定管理_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k5_日常業務() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k5_日常業務")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k5_日常業務_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k5_日常業務_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k5_日常業務_MO_メール() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k5_日常業務_MO_メール")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k5_日常業務_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k5_日常業務_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k5_日常業務_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k5_日常業務_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k5_日常業務_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k5_日常業務_通常")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k5_日常業務_通常_メール受信() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k5_日常業務_通常_メール受信")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k5_日常業務_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k5_日常業務_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k5_日常業務_選択_メール() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k5_日常業務_選択_メール")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k6_利用管理() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k6_利用管理")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k6_利用管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k6_利用管理_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k6_利用管理_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k6_利用管理_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k6_利用管理_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k6_利用管理_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k6_利用管理_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k6_利用管理_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k6_実績管理() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k6_実績管理")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k6_実績管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k6_実績管理_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k6_実績管理_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k6_実績管理_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k6_実績管理_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k6_実績管理_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k6_実績管理_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k6_実績管理_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k7_請求管理() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k7_請求管理")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k7_請求管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k7_請求管理_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k7_請求管理_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k7_請求管理_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k7_請求管理_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k7_請求管理_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k7_請求管理_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k7_請求管理_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k8_各種登録情報() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k8_各種登録情報")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k8_各種登録情報_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k8_各種登録情報_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k8_各種登録情報_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k8_各種登録情報_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k8_各種登録情報_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k8_各種登録情報_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k8_各種登録情報_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k8_各種登録情報_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k9_維持管理() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k9_維持管理")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k9_維持管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k9_維持管理_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k9_維持管理_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k9_維持管理_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k9_維持管理_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k9_維持管理_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_k9_維持管理_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_k9_維持管理_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_kA_アサインPro() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_kA_アサインPro")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_kA_アサインPro_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_kA_アサインPro_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_kA_アサインPro_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_kA_アサインPro_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_kA_アサインPro_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_kA_アサインPro_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_kA_アサインPro_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_kA_アサインPro_選択")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_s2_入居管理() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_s2_入居管理")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_s2_入居管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_s2_入居管理_MO")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_s2_入居管理_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_s2_入居管理_クリック")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_s2_入居管理_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_s2_入居管理_無効")
            End Get
        End Property

        Friend ReadOnly Property V6_タブボタン_s2_入居管理_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("V6_タブボタン_s2_入居管理_選択")
            End Get
        End Property

        Friend ReadOnly Property WongBakerFaceScale_all() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("WongBakerFaceScale_all")
            End Get
        End Property

        Friend ReadOnly Property beeFree版ロゴ() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("beeFree版ロゴ")
            End Get
        End Property

        Friend ReadOnly Property memo_Yellow() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("memo_Yellow")
            End Get
        End Property

        Friend ReadOnly Property modoru_click_yellow() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("modoru_click_yellow")
            End Get
        End Property

        Friend ReadOnly Property modoru_mo_yellow() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("modoru_mo_yellow")
            End Get
        End Property

        Friend ReadOnly Property modoru_yellow() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("modoru_yellow")
            End Get
        End Property

        Friend ReadOnly Property osiraseStyle() As String
            Get
                Return ResourceManager.GetString("osiraseStyle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property susumu_click_yellow() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("susumu_click_yellow")
            End Get
        End Property

        Friend ReadOnly Property susumu_mo_yellow() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("susumu_mo_yellow")
            End Get
        End Property

        Friend ReadOnly Property susumu_yellow() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("susumu_yellow")
            End Get
        End Property

        Friend ReadOnly Property today() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("today")
            End Get
        End Property

        Friend ReadOnly Property today_click() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("today_click")
            End Get
        End Property

        Friend ReadOnly Property today_mo() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("today_mo")
            End Get
        End Property

        Friend ReadOnly Property アイコンG_サービス事業所_自社指定() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコンG_サービス事業所_自社指定")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_事業() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_事業")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_公費() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_公費")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_未定() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_未定")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_減額() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_減額")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_経過介護() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_経過介護")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_要介護1() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_要介護1")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_要介護2() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_要介護2")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_要介護3() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_要介護3")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_要介護4() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_要介護4")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_要介護5() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_要介護5")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_要支援1() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_要支援1")
            End Get
        End Property

        Friend ReadOnly Property アイコン_1_利用者情報_要支援2() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_1_利用者情報_要支援2")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_事業() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_事業")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_公費() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_公費")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_未定() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_未定")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_減額() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_減額")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_経過介護() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_経過介護")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_要介護1() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_要介護1")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_要介護2() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_要介護2")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_要介護3() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_要介護3")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_要介護4() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_要介護4")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_要介護5() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_要介護5")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_要支援1() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_要支援1")
            End Get
        End Property

        Friend ReadOnly Property アイコン_2_サービス計画_要支援2() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_2_サービス計画_要支援2")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_事業() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_事業")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_公費() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_公費")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_未定() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_未定")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_減額() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_減額")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_経過介護() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_経過介護")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_要介護1() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_要介護1")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_要介護2() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_要介護2")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_要介護3() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_要介護3")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_要介護4() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_要介護4")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_要介護5() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_要介護5")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_要支援1() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_要支援1")
            End Get
        End Property

        Friend ReadOnly Property アイコン_3_プラン情報_要支援2() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_3_プラン情報_要支援2")
            End Get
        End Property

        Friend ReadOnly Property アイコン_4_日常業務_公費() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_4_日常業務_公費")
            End Get
        End Property

        Friend ReadOnly Property アイコン_4_日常業務_減額() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_4_日常業務_減額")
            End Get
        End Property

        Friend ReadOnly Property アイコン_5_ケア実績_公費() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_5_ケア実績_公費")
            End Get
        End Property

        Friend ReadOnly Property アイコン_5_ケア実績_減額() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_5_ケア実績_減額")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_11_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_11_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_11_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_11_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_11_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_11_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_12_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_12_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_12_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_12_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_12_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_12_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_13_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_13_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_13_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_13_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_13_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_13_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_14_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_14_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_14_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_14_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_14_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_14_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_15_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_15_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_15_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_15_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_15_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_15_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_16_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_16_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_16_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_16_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_16_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_16_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_17_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_17_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_17_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_17_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_17_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_17_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_21_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_21_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_21_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_21_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_21_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_21_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_22_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_22_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_22_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_22_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_22_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_22_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_23_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_23_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_23_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_23_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_23_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_23_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_2A_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_2A_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_2A_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_2A_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_2A_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_2A_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_31_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_31_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_31_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_31_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_31_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_31_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_38_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_38_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_38_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_38_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_38_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_38_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_43_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_43_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_43_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_43_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_43_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_43_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_46_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_46_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_46_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_46_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_46_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_46_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_68_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_68_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_68_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_68_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_68_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_68_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_71_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_71_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_71_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_71_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_71_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_71_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_72_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_72_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_72_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_72_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_72_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_72_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_73_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_73_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_73_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_73_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_73_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_73_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_78_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_78_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_78_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_78_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_78_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_78_選択")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_79_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_79_MO")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_79_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_79_通常")
            End Get
        End Property

        Friend ReadOnly Property アイコン_サービス事業所_79_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("アイコン_サービス事業所_79_選択")
            End Get
        End Property

        Friend ReadOnly Property ケア記録_ファイル添付() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("ケア記録_ファイル添付")
            End Get
        End Property

        Friend ReadOnly Property ケア記録_昇順アロー() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("ケア記録_昇順アロー")
            End Get
        End Property

        Friend ReadOnly Property ケア記録_降順アロー() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("ケア記録_降順アロー")
            End Get
        End Property

        Friend ReadOnly Property タイトル_4月間スケジュール_作成状況一覧() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タイトル_4月間スケジュール_作成状況一覧")
            End Get
        End Property

        Friend ReadOnly Property タイトル_6スケジュール実績_作成状況一覧() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タイトル_6スケジュール実績_作成状況一覧")
            End Get
        End Property

        Friend ReadOnly Property タイトル_6スケジュール実績_加減算設定() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タイトル_6スケジュール実績_加減算設定")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_0_お知らせ_選択_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_0_お知らせ_選択_クリック")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_1_利用者情報_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_1_利用者情報_通常")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_1_短_利用者情報_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_1_短_利用者情報_MO")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_1_短_利用者情報_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_1_短_利用者情報_通常")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_1_短_利用者情報_選択_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_1_短_利用者情報_選択_クリック")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_2_アセスメント_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_2_アセスメント_MO")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_2_アセスメント_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_2_アセスメント_通常")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_2_アセスメント_選択_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_2_アセスメント_選択_クリック")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_3_サービス計画_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_3_サービス計画_MO")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_3_サービス計画_MO_v5() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_3_サービス計画_MO_v5")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_3_サービス計画_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_3_サービス計画_通常")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_3_サービス計画_選択_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_3_サービス計画_選択_クリック")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_3_サービス計画_選択_クリック_v5() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_3_サービス計画_選択_クリック_v5")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_3_サービス計画_選択_通常_v5() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_3_サービス計画_選択_通常_v5")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_4_予定管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_4_予定管理_MO")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_4_予定管理_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_4_予定管理_通常")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_4_予定管理_選択_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_4_予定管理_選択_クリック")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_5_日常業務_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_5_日常業務_MO")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_5_日常業務_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_5_日常業務_通常")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_5_日常業務_選択_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_5_日常業務_選択_クリック")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_5_短_日常業務_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_5_短_日常業務_MO")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_5_短_日常業務_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_5_短_日常業務_通常")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_5_短_日常業務_選択_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_5_短_日常業務_選択_クリック")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_6_実績管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_6_実績管理_MO")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_6_実績管理_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_6_実績管理_通常")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_6_実績管理_選択_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_6_実績管理_選択_クリック")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_7_請求管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_7_請求管理_MO")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_7_請求管理_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_7_請求管理_通常")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_7_請求管理_選択_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_7_請求管理_選択_クリック")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_8_各種登録情報_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_8_各種登録情報_MO")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_8_各種登録情報_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_8_各種登録情報_通常")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_8_各種登録情報_選択_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_8_各種登録情報_選択_クリック")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_9_維持管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_9_維持管理_MO")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_9_維持管理_通常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_9_維持管理_通常")
            End Get
        End Property

        Friend ReadOnly Property タブシートG_9_維持管理_選択_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("タブシートG_9_維持管理_選択_クリック")
            End Get
        End Property

        Friend ReadOnly Property ネームプレート_1_利用者() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("ネームプレート_1_利用者")
            End Get
        End Property

        Friend ReadOnly Property ネームプレート_2_計画() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("ネームプレート_2_計画")
            End Get
        End Property

        Friend ReadOnly Property ネームプレート_3_プラン() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("ネームプレート_3_プラン")
            End Get
        End Property

        Friend ReadOnly Property ネームプレート_4_日常() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("ネームプレート_4_日常")
            End Get
        End Property

        Friend ReadOnly Property ネームプレート_5_実績() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("ネームプレート_5_実績")
            End Get
        End Property

        Friend ReadOnly Property ネームプレート_6_アセスメント() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("ネームプレート_6_アセスメント")
            End Get
        End Property

        Friend ReadOnly Property ネームプレート_8_登録() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("ネームプレート_8_登録")
            End Get
        End Property

        Friend ReadOnly Property レポート_day_a() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("レポート_day_a")
            End Get
        End Property

        Friend ReadOnly Property レポート_month_a() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("レポート_month_a")
            End Get
        End Property

        Friend ReadOnly Property レポート_week_a() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("レポート_week_a")
            End Get
        End Property

        Friend ReadOnly Property レポート_帳票_day() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("レポート_帳票_day")
            End Get
        End Property

        Friend ReadOnly Property レポート_帳票_month() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("レポート_帳票_month")
            End Get
        End Property

        Friend ReadOnly Property レポート_帳票_week() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("レポート_帳票_week")
            End Get
        End Property

        Friend ReadOnly Property 人体図() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("人体図")
            End Get
        End Property

        Friend ReadOnly Property 共通_背景() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("共通_背景")
            End Get
        End Property

        Friend ReadOnly Property 写真未設定_利用者_女性() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("写真未設定_利用者_女性")
            End Get
        End Property

        Friend ReadOnly Property 写真未設定_利用者_男性() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("写真未設定_利用者_男性")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_居住モード() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_居住モード")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_居住モード_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_居住モード_MO")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_居住モード_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_居住モード_クリック")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_居住モード_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_居住モード_無効")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_提供モード() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_提供モード")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_提供モード_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_提供モード_MO")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_提供モード_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_提供モード_クリック")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_提供モード_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_提供モード_無効")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_支援モード() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_支援モード")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_支援モード_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_支援モード_MO")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_支援モード_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_支援モード_クリック")
            End Get
        End Property

        Friend ReadOnly Property 切替アイコン_支援モード_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("切替アイコン_支援モード_無効")
            End Get
        End Property

        Friend ReadOnly Property 名前欄_10施設_長バー() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("名前欄_10施設_長バー")
            End Get
        End Property

        Friend ReadOnly Property 名前欄_11お薬手帳_長バー() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("名前欄_11お薬手帳_長バー")
            End Get
        End Property

        Friend ReadOnly Property 名前欄_1利用者情報() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("名前欄_1利用者情報")
            End Get
        End Property

        Friend ReadOnly Property 名前欄_2サービス計画() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("名前欄_2サービス計画")
            End Get
        End Property

        Friend ReadOnly Property 名前欄_3予定_長バー() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("名前欄_3予定_長バー")
            End Get
        End Property

        Friend ReadOnly Property 名前欄_4日常業務_長バー393() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("名前欄_4日常業務_長バー393")
            End Get
        End Property

        Friend ReadOnly Property 名前欄_6実績長2() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("名前欄_6実績長2")
            End Get
        End Property

        Friend ReadOnly Property 名前欄_8各種登録_長() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("名前欄_8各種登録_長")
            End Get
        End Property

        Friend ReadOnly Property 名前欄_8各種登録長2() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("名前欄_8各種登録長2")
            End Get
        End Property

        Friend ReadOnly Property 名前欄_実績管理_長393() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("名前欄_実績管理_長393")
            End Get
        End Property

        Friend ReadOnly Property 地域密着型特定施設() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("地域密着型特定施設")
            End Get
        End Property

        Friend ReadOnly Property 地域密着型特定施設_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("地域密着型特定施設_MO")
            End Get
        End Property

        Friend ReadOnly Property 地域密着型特定施設_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("地域密着型特定施設_選択")
            End Get
        End Property

        Friend ReadOnly Property 定期巡回() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("定期巡回")
            End Get
        End Property

        Friend ReadOnly Property 定期巡回_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("定期巡回_MO")
            End Get
        End Property

        Friend ReadOnly Property 定期巡回_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("定期巡回_選択")
            End Get
        End Property

        Friend ReadOnly Property 小icon_提供版() As Global.System.Drawing.Icon
            Get
                Return Global.System.Drawing.Icon.FromHandle(ImageOf("小icon_提供版").GetHicon())
            End Get
        End Property

        Friend ReadOnly Property 小icon_支援版() As Global.System.Drawing.Icon
            Get
                Return Global.System.Drawing.Icon.FromHandle(ImageOf("小icon_支援版").GetHicon())
            End Get
        End Property

        Friend ReadOnly Property 小icon_高齢者住宅版() As Global.System.Drawing.Icon
            Get
                Return Global.System.Drawing.Icon.FromHandle(ImageOf("小icon_高齢者住宅版").GetHicon())
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_1利用者情報() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_1利用者情報")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_1利用者情報_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_1利用者情報_MO")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_1利用者情報_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_1利用者情報_クリック")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_1利用者情報_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_1利用者情報_無効")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_2アセスメント() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_2アセスメント")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_2アセスメント_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_2アセスメント_MO")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_2アセスメント_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_2アセスメント_クリック")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_2アセスメント_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_2アセスメント_無効")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_3サービス計画() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_3サービス計画")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_3サービス計画_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_3サービス計画_MO")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_3サービス計画_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_3サービス計画_クリック")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_3サービス計画_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_3サービス計画_無効")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_4予定管理() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_4予定管理")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_4予定管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_4予定管理_MO")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_4予定管理_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_4予定管理_クリック")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_4予定管理_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_4予定管理_無効")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_5日常業務() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_5日常業務")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_5日常業務_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_5日常業務_MO")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_5日常業務_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_5日常業務_クリック")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_5日常業務_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_5日常業務_無効")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_6実績管理() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_6実績管理")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_6実績管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_6実績管理_MO")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_6実績管理_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_6実績管理_クリック")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_6実績管理_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_6実績管理_無効")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_7請求管理() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_7請求管理")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_7請求管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_7請求管理_MO")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_7請求管理_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_7請求管理_クリック")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_7請求管理_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_7請求管理_無効")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_8各種登録情報() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_8各種登録情報")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_8各種登録情報_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_8各種登録情報_MO")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_8各種登録情報_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_8各種登録情報_クリック")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_8各種登録情報_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_8各種登録情報_無効")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_9維持管理() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_9維持管理")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_9維持管理_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_9維持管理_MO")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_9維持管理_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_9維持管理_クリック")
            End Get
        End Property

        Friend ReadOnly Property 支援版_top_9維持管理_無効() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_top_9維持管理_無効")
            End Get
        End Property

        Friend ReadOnly Property 支援版_終了() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_終了")
            End Get
        End Property

        Friend ReadOnly Property 支援版_終了_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_終了_MO")
            End Get
        End Property

        Friend ReadOnly Property 支援版_終了_クリック() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("支援版_終了_クリック")
            End Get
        End Property

        Friend ReadOnly Property 特定施設_短期利用() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("特定施設_短期利用")
            End Get
        End Property

        Friend ReadOnly Property 特定施設_短期利用_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("特定施設_短期利用_MO")
            End Get
        End Property

        Friend ReadOnly Property 特定施設_短期利用_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("特定施設_短期利用_選択")
            End Get
        End Property

        Friend ReadOnly Property 現在の業務モード_居住() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("現在の業務モード_居住")
            End Get
        End Property

        Friend ReadOnly Property 現在の業務モード_提供() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("現在の業務モード_提供")
            End Get
        End Property

        Friend ReadOnly Property 現在の業務モード_支援() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("現在の業務モード_支援")
            End Get
        End Property

        Friend ReadOnly Property 維持管理_TOP() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("維持管理_TOP")
            End Get
        End Property

        Friend ReadOnly Property 維持管理_TOP_あずけてねっと() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("維持管理_TOP_あずけてねっと")
            End Get
        End Property

        Friend ReadOnly Property 背景_0_お知らせ() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("背景_0_お知らせ")
            End Get
        End Property

        Friend ReadOnly Property 背景_1_利用者() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("背景_1_利用者")
            End Get
        End Property

        Friend ReadOnly Property 背景_2_計画() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("背景_2_計画")
            End Get
        End Property

        Friend ReadOnly Property 背景_3_プラン() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("背景_3_プラン")
            End Get
        End Property

        Friend ReadOnly Property 背景_4_日常業務() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("背景_4_日常業務")
            End Get
        End Property

        Friend ReadOnly Property 背景_5_実績() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("背景_5_実績")
            End Get
        End Property

        Friend ReadOnly Property 背景_6_アセス() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("背景_6_アセス")
            End Get
        End Property

        Friend ReadOnly Property 背景_7_請求() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("背景_7_請求")
            End Get
        End Property

        Friend ReadOnly Property 背景_8_登録() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("背景_8_登録")
            End Get
        End Property

        Friend ReadOnly Property 背景_9_維持() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("背景_9_維持")
            End Get
        End Property

        Friend ReadOnly Property 背景_週間スケジュール_ビュー() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("背景_週間スケジュール_ビュー")
            End Get
        End Property

        Friend ReadOnly Property 複合型() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("複合型")
            End Get
        End Property

        Friend ReadOnly Property 複合型_MO() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("複合型_MO")
            End Get
        End Property

        Friend ReadOnly Property 複合型_選択() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("複合型_選択")
            End Get
        End Property

        Friend ReadOnly Property 請求_矢印() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("請求_矢印")
            End Get
        End Property

        Friend ReadOnly Property 起動中() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("起動中")
            End Get
        End Property

        Friend ReadOnly Property 高齢者住宅版_画面切替ダイアログ() As Global.System.Drawing.Bitmap
            Get
                Return ImageOf("高齢者住宅版_画面切替ダイアログ")
            End Get
        End Property
    End Module
End Namespace
