/*
 * Window for choosing a care-service user and writing prefilled Excel forms for that user.
 * Window_Loaded fills the filter combos according to App._FcType. Each kana edit queries SqlLib,
 * and Make_dgUser turns the result into grid rows with pictures, decoded names and 和暦 birthdays,
 * filtered by 入所区分 for FCS, while a suggestion list offers the matching readings. The create
 * button checks the input with Is_InputError. Create_File then copies each selected embedded xlsx
 * template to a numbered file under the user's Documents folder, and a SetValue method fills its
 * cells through ClosedXML. The SetValue methods read the grid's selected row, the office combo and
 * App settings at output time, so the grid selection must stay in place for the whole run.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;

using ClosedXML.Excel;
using FCLib;

namespace FcDocGenerator
{
    /// <summary>
    /// MainWindow.xaml の相互作用ロジック
    /// </summary>
    public partial class MainWindow : Window
    {
        #region 定数

        /// <summary>
        /// Name suffix with a full-width space, appended to the user's name in worksheet cells by
        /// every SetValue method that writes the name.
        /// </summary>
        readonly string SAMA = "　様";
        /// <summary>
        /// Same suffix with a half-width space, used in the output folder name and in each
        /// generated file name so that folder and files share one spelling.
        /// </summary>
        readonly string SAMA_2 = " 様";
        /// <summary>
        /// Subfolder created under the user's Documents folder; each user gets a further subfolder
        /// "&lt;氏名&gt; 様" beneath it.
        /// </summary>
        readonly string OUTPUT_FOLDER_NAME = "帳票フォーマット出力";
        #endregion

        #region メンバ変数

        /// <summary>
        /// Default pictures for users without a photo key, loaded once in Window_Loaded.
        /// Make_dgUser assigns these same objects to every matching row.
        /// </summary>
        BitmapImage mBmp_male = null;
        BitmapImage mBmp_female = null;
        /// <summary>
        /// Photo cache keyed by PK_利用者. A user's picture is fetched from Lib the first time the
        /// user appears in a search and reused for every later search. Entries are never removed or
        /// refreshed while the window is open.
        /// </summary>
        Dictionary<string, BitmapImage> mDicPicture = new Dictionary<string, BitmapImage>();
        /// <summary>
        /// Service filter table built by Make_cboService: a "指定なし" row with an empty Value,
        /// followed by the services found in App._listService. It is the combo's source and is also
        /// passed to each user query in SqlLib; it stays null for FCS.
        /// </summary>
        DataTable mDtService = null;

        #endregion
        #region コンストラクタ

        public MainWindow()
        {
            InitializeComponent();
        }
        #endregion

        #region イベント
        /// <summary>
        /// Configures the window for the product type. FCK shows the service filter and its list
        /// headers, and FCS shows the 入所区分 filter and its headers; each hides the other's controls.
        /// The office list and default pictures are set up for both types, and the first filter
        /// entry is selected last, once the default pictures exist.
        /// </summary>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

            switch (App._FcType)
            {
                case App.FcType.FCK:
                    Make_cboService();
                    lblNyusyoKbn.Visibility = Visibility.Hidden;
                    cboNyusyoKbn.Visibility = Visibility.Hidden;
                    lvitemHeader1_FCS.Visibility = Visibility.Hidden;
                    lvitemHeader2_FCS.Visibility = Visibility.Hidden;
                    break;
                case App.FcType.FCS:
                    Make_cboNyusyoKbn();
                    // The label wording follows the edition, so it reads either 入所区分 or 入居区分.
                    lblNyusyoKbn.Content = Get入所Or入居() + "区分";
                    lblService.Visibility = Visibility.Hidden;
                    cboService.Visibility = Visibility.Hidden;
                    lvitemHeader1_FCK.Visibility = Visibility.Hidden;
                    lvitemHeader2_FCK.Visibility = Visibility.Hidden;
                    break;
            }
            Make_cboOffice();
            // An empty photo key asks Lib for the gender's default picture; these two pictures are
            // reused for every row that lacks a photo key.
            mBmp_male = Lib.Get_利用者写真("", "男性");
            mBmp_female = Lib.Get_利用者写真("", "女性");
            if (App._FcType == App.FcType.FCK)
            {
                // Index 0 is the "指定なし" row that Make_cboService always puts first.
                cboService.SelectedIndex = 0;
            }
            else if (App._FcType == App.FcType.FCS)
            {
                cboNyusyoKbn.SelectedIndex = 0;
            }
        }

        /// <summary>
        /// Once the window is drawn, moves keyboard focus to the first cell of the first user row
        /// if the grid is showing, so the arrow keys work right away.
        /// </summary>
        private void Window_ContentRendered(object sender, EventArgs e)
        {
            if (dgUser.Visibility == System.Windows.Visibility.Visible)
            {
                // フォーカス設定
                var cell = new DataGridCellInfo(dgUser.Items[0], dgUser.Columns[0]);
                dgUser.Focus();
                dgUser.SelectedIndex = 0;
                dgUser.CurrentCell = cell;
            }
        }
        /// <summary>
        /// Each edit of the kana box reruns the user query with the current deleted-flag checkbox,
        /// kana text and service code. It rebuilds the grid from the result and refreshes the
        /// suggestion list from the same table. The grid is rebuilt even when the text is blank;
        /// only the suggestions are cleared then.
        /// </summary>
        private void txtKana_TextChanged(object sender, TextChangedEventArgs e)
        {
            // In FCS the service combo is never given a source, so SelectedValue is null and the
            // code passed is empty.
            string serviceCode = cboService.SelectedValue == null ? string.Empty : cboService.SelectedValue.ToString();
            DataTable dt = SqlLib.GetDataTable_M_利用者_個人(chkDelFlg.IsChecked, txtKana.Text, serviceCode, mDtService);

            Make_dgUser(dt);

            if (string.IsNullOrWhiteSpace(txtKana.Text))
            {
                lstLstUpUser.Items.Clear();
                lstLstUpUser.Visibility = Visibility.Hidden;
            }
            else
            {
                Make_lstLstUpUser(dt);
            }
        }
        /// <summary>
        /// The Down arrow opens the suggestion list if it is hidden, by running the TextChanged
        /// handler directly with null arguments (it reads neither). It then moves focus into the
        /// list if the list is now visible.
        /// </summary>
        private void txtKana_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            switch (e.Key)
            {
                case Key.Down:
                    // 一覧表示されてなかったら表示
                    if (lstLstUpUser.Visibility != System.Windows.Visibility.Visible)
                        txtKana_TextChanged(null, null);
                    // 一覧表示されてたら移動
                    if (lstLstUpUser.Visibility == System.Windows.Visibility.Visible)
                        lstLstUpUser.Focus();
                    break;
            }
        }
        private void txtKana_LostFocus(object sender, RoutedEventArgs e)
        {
            HideJudge_lstLstUpUser();
        }

        /// <summary>
        /// Enter copies the chosen reading into the kana box, which fires TextChanged and narrows
        /// the grid to that reading. Up on the first entry returns focus to the box. Nothing
        /// happens while no entry is selected.
        /// </summary>
        private void lstLstUpUser_KeyDown(object sender, KeyEventArgs e)
        {
            if (lstLstUpUser.SelectedValue == null) return;
            switch (e.Key)
            {
                case Key.Enter:
                    txtKana.Text = lstLstUpUser.SelectedValue.ToString();
                    txtKana.Focus();
                    break;
                case Key.Up:
                    if (lstLstUpUser.SelectedIndex == 0) txtKana.Focus();
                    break;
            }
        }
        /// <summary>
        /// Clicking an entry acts like Enter: the reading goes into the kana box and focus returns
        /// there.
        /// </summary>
        private void lstLstUpUser_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            if (lstLstUpUser.SelectedValue == null) return;
            txtKana.Text = lstLstUpUser.SelectedValue.ToString();
            txtKana.Focus();
        }
        /// <summary>
        /// Leaving the list hides it unless focus moved to another list element; see
        /// HideJudge_lstLstUpUser.
        /// </summary>
        private void lstLstUpUser_LostFocus(object sender, RoutedEventArgs e)
        {
            HideJudge_lstLstUpUser();
        }

        /// <summary>
        /// Validates the input, then writes one file per selected and enabled format into
        /// Documents\帳票フォーマット出力\&lt;氏名&gt; 様. A Create_File failure shows its own message and skips
        /// only that format. The completion message and the opened folder appear only when at least
        /// one file was written.
        /// </summary>
        private void btnCreateFile_Click(object sender, RoutedEventArgs e)
        {
            dgUser.Focus();             // lostfocusを発生させて画面の値を更新するため

            #region 画面入力チェック
            // Is_InputError shows its own message, so a failed check just ends the click here.
            if (Is_InputError()) return;
            #endregion

            int outputCount = 0;
            // Is_InputError has ensured a row is selected. Its 氏名 is already the decoded 氏名_16
            // text whenever that text decoded to something non-blank in Make_dgUser.
            string userName = ((DataRowView)dgUser.SelectedItem).Row["氏名"].ToString();
            string directoryPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                + "\\" + OUTPUT_FOLDER_NAME + "\\" + userName + SAMA_2;

            #region 出力
            foreach (ListBoxItem item in lstPrint.SelectedItems)
            {
                // Disabled items can still be among SelectedItems, so they are skipped here, just
                // as Is_InputError ignores them when checking that a format is chosen.
                if (!item.IsEnabled) continue;
                if (Create_File(item.Content.ToString(), userName, directoryPath))
                    outputCount++;
            }
            #endregion

            // If every format failed, neither the completion message nor the folder is shown.
            if (outputCount == 0) return;
            System.Windows.MessageBox.Show("ファイル出力処理が完了しました。",
                "帳票フォーマット出力", System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Asterisk);

            // Passing a folder path to Process.Start opens that folder through the Windows shell.
            Process.Start(directoryPath);

        }

        private void btnEnd_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        #endregion

        #region 初期化 制御系メソッド
        /// <summary>
        /// Residence filter for FCS. Declaration order matters: Make_cboNyusyoKbn adds rows in this
        /// order, so index 0 (指定なし) is the default chosen by Window_Loaded. Make_dgUser casts the
        /// combo's SelectedValue back to this type.
        /// </summary>
        enum 入所区分 { 指定なし, 入所Orショート, 入所, ショート, 未入所 }
        /// <summary>
        /// Builds the full service table, then keeps only the services whose two-character code is
        /// in App._listService, placed after a leading "指定なし" row with an empty Value. Example:
        /// "種類15_通所介護" yields code "15"; if the list lacks "15", 通所介護 is not offered. The order
        /// listed here, not numeric order, becomes the combo order.
        /// </summary>
        private void Make_cboService()
        {
            DataTable dtMain = new DataTable();
            dtMain.Columns.Add("Value", typeof(string));
            dtMain.Columns.Add("Text", typeof(string));
            dtMain.Rows.Add("種類11_訪問介護", "11.訪問介護");
            dtMain.Rows.Add("種類12_訪問入浴", "12.訪問入浴介護");
            dtMain.Rows.Add("種類13_訪問看護", "13.訪問看護");
            dtMain.Rows.Add("種類14_訪問リハ", "14.訪問リハビリ");
            dtMain.Rows.Add("種類15_通所介護", "15.通所介護");
            dtMain.Rows.Add("種類16_通所リハ", "16.通所リハビリ");
            dtMain.Rows.Add("種類17_用具貸与", "17.福祉用具貸与");
            dtMain.Rows.Add("種類21_短期生活", "21.短期入所");
            dtMain.Rows.Add("種類22_短期老健", "22.短期老健");
            dtMain.Rows.Add("種類31_療養指導", "31.居宅療養管理指導");
            dtMain.Rows.Add("種類51_老人福祉施設", "51.老人福祉施設");
            dtMain.Rows.Add("種類52_老人保健施設", "52.老人保健施設");
            dtMain.Rows.Add("種類71_地域密着夜間対応訪問介護", "71.夜間訪問介護");
            dtMain.Rows.Add("種類72_地域密着通所介護", "72.認知通所介護");
            dtMain.Rows.Add("種類73_小規模多機能", "73.小規模多機能");
            dtMain.Rows.Add("種類77_複合型サービス", "77.複合型サービス");
            dtMain.Rows.Add("種類76_定期巡回", "76.定期巡回・随時");
            dtMain.Rows.Add("種類78_地域密着型通所介護", "78.地域密着型通所介護");
            dtMain.Rows.Add("種類00_自社提供なし", "00.自社提供なし");
            dtMain.Rows.Add("種類23_短期医療", "23.短期医療");
            dtMain.Rows.Add("種類27_短期特定施設", "27.短期特定施設");
            dtMain.Rows.Add("種類28_短期地域特定", "28.短期地域特定");
            dtMain.Rows.Add("種類32_痴呆共同", "32.痴呆共同");
            dtMain.Rows.Add("種類36_地域密着型特定施設", "36.地域密着型特定施設");
            dtMain.Rows.Add("種類33_特定施設", "33.特定施設");
            dtMain.Rows.Add("種類38_GH短期", "38.GH短期");
            dtMain.Rows.Add("種類43_サービス計画", "43.サービス計画");
            dtMain.Rows.Add("種類53_療養医療施設", "53.療養医療施設");
            dtMain.Rows.Add("種類54_小規模特養", "54.小規模特養");
            dtMain.Rows.Add("種類2A_短期医療院", "2A.短期医療院");
            dtMain.Rows.Add("種類55_介護医療院", "55.介護医療院");

            // Clone copies the columns only, so mDtService starts with no rows and receives the
            // "指定なし" row before any service.
            mDtService = dtMain.Clone();
            mDtService.Rows.Add("", "指定なし");

            for (int index = 0; index < dtMain.Rows.Count; index++)
            {
                if (!App._listService.Contains(Get_種類Code(dtMain.Rows[index]["Value"])))
                    continue;

                // ImportRow copies the row into mDtService; dtMain itself is not kept after this
                // method.
                mDtService.ImportRow(dtMain.Rows[index]);
            }

            cboService.ItemsSource = mDtService.AsDataView();
            cboService.SelectedValuePath = "Value";
            cboService.DisplayMemberPath = "Text";
        }
        /// <summary>
        /// Fills the office combo from SqlLib and removes rows whose code and name both repeat an
        /// earlier row. A "(未設定)" row with an empty code is put first only when more than one
        /// office remains. With a single office, that office is index 0 and is selected, which
        /// Is_InputError relies on. If SqlLib returns null, the combo stays empty.
        /// </summary>
        private void Make_cboOffice()
        {
            DataTable dt = SqlLib.GetDataTable_事業所();
            if (dt == null) return;

            List<string> setLi = new List<string>();
            for (int i = 0; i < dt.Rows.Count; i++)
            {
                // The key joins code and name with "$"; for example, code A and name B give "A$B".
                // A row equal to an earlier one on both fields is dropped.
                string value = Convert.ToString(dt.Rows[i]["code"]) + "$" + Convert.ToString(dt.Rows[i]["name"]);
                if (setLi.Contains(value))
                {
                    dt.Rows.RemoveAt(i);
                    // Stepping back one keeps the loop on the row that moved into the removed
                    // row's place.
                    i--;
                }
                else
                {
                    setLi.Add(value);
                }
            }
            if (dt.Rows.Count > 1)
            {
                DataRow row = dt.NewRow();
                row["code"] = "";
                row["name"] = "(未設定)";
                dt.Rows.InsertAt(row, 0);
            }
            cboOffice.ItemsSource = dt.AsDataView();
            cboOffice.SelectedValuePath = "code";
            cboOffice.DisplayMemberPath = "name";
            cboOffice.SelectedIndex = 0;
        }
        /// <summary>
        /// Binds one row per 入所区分 value, with the enum value itself as SelectedValue and the label
        /// from Get入所区分Text as display text.
        /// </summary>
        private void Make_cboNyusyoKbn()
        {
            DataTable dtNyusyoKbn = new DataTable();
            dtNyusyoKbn.Columns.Add("Value", typeof(入所区分));
            dtNyusyoKbn.Columns.Add("Text", typeof(string));
            foreach (入所区分 nyusyoKbn in System.Enum.GetValues(typeof(入所区分)))
            {
                DataRow row = dtNyusyoKbn.NewRow();
                row["Value"] = nyusyoKbn;
                row["Text"] = Get入所区分Text(nyusyoKbn);
                dtNyusyoKbn.Rows.Add(row);
            }
            cboNyusyoKbn.ItemsSource = dtNyusyoKbn.AsDataView();
            cboNyusyoKbn.SelectedValuePath = "Value";
            cboNyusyoKbn.DisplayMemberPath = "Text";
        }
        /// <summary>
        /// Label for each filter value. The wording follows the edition via Get入所Or入居; for example,
        /// 未入所 shows as "未入所" for editions using 入所 and as "未入居" otherwise.
        /// </summary>
        private string Get入所区分Text(入所区分 区分)
        {
            string result = null;
            switch (区分)
            {
                case 入所区分.指定なし:
                    result = "（すべて）";
                    break;
                case 入所区分.入所Orショート:
                    result = Get入所Or入居() + "+ショートステイ";
                    break;
                case 入所区分.入所:
                    result = Get入所Or入居();
                    break;
                case 入所区分.ショート:
                    result = "ショートステイ";
                    break;
                case 入所区分.未入所:
                    result = string.Format("未{0}", Get入所Or入居());
                    break;
                default:
                    result = null;
                    break;
            }
            return result;
        }
        /// <summary>
        /// Returns 入所 for the four editions listed first; every other edition, including any
        /// without a case, gets 入居.
        /// </summary>
        private string Get入所Or入居()
        {
            // エディションにより表示を切り替える。
            string result = string.Empty;
            switch (App._Edition)
            {
                case FC_エディション.厚労省対応_兵庫西宮版:
                case FC_エディション.厚労省対応_宮城大崎岩沼仙南版:
                case FC_エディション.厚労省対応_belvanex版:
                case FC_エディション.OSAKA_LSC:
                    result = "入所";
                    break;
                case FC_エディション.厚労省対応_仙台版:
                case FC_エディション.厚労省対応_関東版:
                default:
                    result = "入居";
                    break;
            }
            return result;
        }
        /// <summary>
        /// Returns the characters at positions 2 and 3 of a service Value; for example,
        /// "種類2A_短期医療院" gives "2A". Every Value in Make_cboService has two characters before its
        /// code.
        /// </summary>
        private string Get_種類Code(object name)
        {
            return name.ToString().Substring(2, 2);
        }

        #region ユーザー表示関連
        /// <summary>
        /// Event-handler overload that rebuilds the grid by querying again with the current filter
        /// controls.
        /// </summary>
        private void Make_dgUser(object sender, EventArgs e)
        {
            Make_dgUser(null);
        }
        /// <summary>
        /// Rebuilds the grid; with no table given, it runs the same user query as
        /// txtKana_TextChanged. Every row gets a picture, its decoded name and a 和暦 birthday. FCK
        /// then shows all rows, while FCS keeps only rows matching the 入所区分 selection. An empty
        /// result hides the grid, shows the no-data label and leaves the hit count hidden.
        /// </summary>
        private void Make_dgUser(DataTable dt)
        {
            if (dt == null)
            {
                string serviceCode = cboService.SelectedValue == null ? string.Empty : cboService.SelectedValue.ToString();
                dt = SqlLib.GetDataTable_M_利用者_個人(chkDelFlg.IsChecked, txtKana.Text, serviceCode, mDtService);
            }
            // The picture column is added to the caller's table, so a table passed in is changed
            // in place as well.
            dt.Columns.Add("picture", typeof(BitmapImage));

            dgUser.Visibility = System.Windows.Visibility.Visible;
            lblNoDataMes.Visibility = System.Windows.Visibility.Hidden;
            lblHitCount.Visibility = System.Windows.Visibility.Hidden;

            if (dt.Rows.Count == 0)
            {
                dgUser.Visibility = System.Windows.Visibility.Hidden;
                lblNoDataMes.Visibility = System.Windows.Visibility.Visible;
                return;
            }

            #region 利用者状況に応じた処理
            DataTable dtTemp = null;
            for (int i = 0; i < dt.Rows.Count; i++)
            {
                #region 利用者写真
                string photoKey = dt.Rows[i]["写真データKey"].ToString();
                string seibetu = dt.Rows[i]["性別"].ToString();

                // Without a photo key, the gender's default picture is used; a gender other than
                // 男性 or 女性 leaves the picture cell empty.
                if (string.IsNullOrEmpty(photoKey))// 写真データKeyがなければ
                {
                    switch (seibetu)
                    {
                        case "男性":
                            dt.Rows[i]["picture"] = mBmp_male;
                            break;
                        case "女性":
                            dt.Rows[i]["picture"] = mBmp_female;
                            break;
                    }
                }
                else
                {
                    string pk = dt.Rows[i]["PK_利用者"].ToString();
                    // Cached per PK_利用者, so each user's photo is loaded from Lib at most once
                    // while the window is open.
                    if (!mDicPicture.ContainsKey(pk))
                    {
                        mDicPicture.Add(pk, Lib.Get_利用者写真(photoKey, seibetu));
                    }
                    dt.Rows[i]["picture"] = mDicPicture[pk];
                }
                #endregion

                #region 氏名
                // The fc helpers turn 氏名_16 into bytes, which are read as UTF-8. The plain 氏名
                // column is kept when the decoded text is blank.
                string name = System.Text.Encoding.UTF8.GetString(
                            fc.ToByteArrayFrom16進数文字列(fc.s文字関係.DecodeChar(dt.Rows[i]["氏名_16"].ToString(), true)));
                if (!string.IsNullOrWhiteSpace(name))
                {
                    dt.Rows[i]["氏名"] = name;
                }
                #endregion

                #region 生年月日
                DateTime birthday;
                // The birthday is rewritten as 和暦 text in the row. The SetValue methods later
                // re-parse this text with DateTime.TryParse and fill the birthday and age cells
                // only when that parse succeeds.
                if (DateTime.TryParse(dt.Rows[i]["生年月日"].ToString(), out birthday))
                {
                    dt.Rows[i]["生年月日"] = Lib.Get_Wareki(birthday, "ggy'年'M'月'd'日'");
                }
                #endregion
            }
            #endregion

            // FCK shows a copy of every row, FCS filters by the residence lists, and any other
            // type shows an empty table.
            switch (App._FcType)
            {
                case App.FcType.FCK:
                    dtTemp = dt.Copy();
                    break;
                case App.FcType.FCS:
                    // ユーザー一覧の取得
                    List<string> 入所利用者List = new List<string>();
                    List<string> ショート利用者List = new List<string>();
                    // Both lists are filled with PK_利用者 keys.
                    SqlLib.Get入所区分別利用者Keys(false, string.Empty, ref 入所利用者List, ref ショート利用者List);

                    // 入所Orショート keeps users on either list, 未入所 keeps users on neither, and 入所 or
                    // ショート keep users on that one list. Example: residents {1,2} and short stay
                    // {2,3}; the union gives 1,2,3, and 未入所 among rows 1 to 4 leaves only 4.
                    if ((入所区分)cboNyusyoKbn.SelectedValue == 入所区分.入所Orショート)
                    {
                        List<string> mergeList = 入所利用者List.Union(ショート利用者List).ToList();
                        dtTemp = ExtractRiyosya(dt, mergeList, true);
                    }
                    else if ((入所区分)cboNyusyoKbn.SelectedValue == 入所区分.入所)
                    {
                        dtTemp = ExtractRiyosya(dt, 入所利用者List, true);
                    }
                    else if ((入所区分)cboNyusyoKbn.SelectedValue == 入所区分.ショート)
                    {
                        dtTemp = ExtractRiyosya(dt, ショート利用者List, true);
                    }
                    else if ((入所区分)cboNyusyoKbn.SelectedValue == 入所区分.未入所)
                    {
                        List<string> mergeList = 入所利用者List.Union(ショート利用者List).ToList();
                        dtTemp = ExtractRiyosya(dt, mergeList, false);
                    }
                    else
                    {
                        dtTemp = dt.Copy();
                    }

                    break;

                default:
                    dtTemp = new DataTable();
                    break;

            }
            dgUser.DataContext = dtTemp;
            // The count is taken after filtering, so it matches the rows actually shown.
            lblHitCount.Content = "表示件数 " + dtTemp.Rows.Count + "件";
            lblHitCount.Visibility = System.Windows.Visibility.Visible;
        }

        /// <summary>
        /// Copies rows of dt into a new table with the same columns. With mode true it keeps rows
        /// whose PK_利用者 is in targetList; with false it keeps those not in it. Values go over
        /// through ItemArray, so later changes to dt do not reach the result.
        /// </summary>
        private DataTable ExtractRiyosya(DataTable dt, List<string> targetList, bool mode)
        {
            DataTable result = dt.Clone();
            foreach (DataRow row in dt.Rows)
            {
                if (targetList.Contains(row["PK_利用者"].ToString()) == mode)
                {
                    result.Rows.Add(row.ItemArray);
                }
            }
            return result;
        }
        #endregion

        #region 先読み表示
        /// <summary>
        /// Lists the ﾌﾘｶﾞﾅ of every row in the query result, in result order and with repeats, and
        /// shows the list only if it has entries. The table arrives before Make_dgUser's FCS
        /// filtering, so suggestions can include users the grid hides.
        /// </summary>
        private void Make_lstLstUpUser(DataTable dt)
        {
            lstLstUpUser.Items.Clear();
            lstLstUpUser.Visibility = Visibility.Hidden;

            // Make_lstLstUpUser is called only with non-blank text, but the check keeps the list
            // hidden if the box is blank.
            if (string.IsNullOrWhiteSpace(txtKana.Text)) return;

            var target = dt.AsEnumerable().Select(t => new { フリガナ = t.Field<string>("ﾌﾘｶﾞﾅ") });
            foreach (var row in target)
            {
                lstLstUpUser.Items.Add(row.フリガナ);
            }
            if (lstLstUpUser.Items.Count > 0)
            {
                lstLstUpUser.Visibility = Visibility.Visible;
            }
        }
        #endregion

        #region ファイル出力関連
        /// <summary>
        /// Creates one output file for a format and reports whether it was written. It copies the
        /// embedded template "FcDocGenerator.&lt;format&gt;.xlsx" to a new file, opens it with
        /// ClosedXML, lets the matching SetValue method fill cells from the selected grid row, and
        /// saves over the copy. A failure while copying or saving shows a message and returns
        /// false. Formats without a SetValue case are saved unchanged.
        /// </summary>
        private bool Create_File(String selFileNm, string userNm, string pathNm)
        {

            // フォルダ存在チェック
            if (!Directory.Exists(pathNm))
            {
                Directory.CreateDirectory(pathNm);
            }

            var execAsm = Assembly.GetExecutingAssembly();
            string dateStr = System.DateTime.Today.ToString("yyyy-MM-dd");
            string iFileName = selFileNm + ".xlsx";
            int i = 0;
            string oFileName = "";

            // Picks the first unused number for today: "<format>(<氏名> 様)<yyyy-MM-dd>_1.xlsx", then
            // "_2" if that file exists, and so on. Earlier outputs are therefore never
            // overwritten.
            while (true)
            {
                i++;
                oFileName = selFileNm + "(" + userNm + SAMA_2 + ")" + dateStr + "_" + i.ToString() + ".xlsx";
                if (!File.Exists(pathNm + "\\" + oFileName)) break;
            }

            // ファイル作成
            try
            {
                // FileMode.Create would truncate an existing file, but the loop above chose a name
                // that did not exist.
                using (var stream = new System.IO.FileStream(
                        pathNm + "\\" + oFileName,
                        System.IO.FileMode.Create,
                        System.IO.FileAccess.Write))
                {
                    // The resource name is built from the list item's text, so each format's
                    // embedded template must carry exactly that name.
                    execAsm.GetManifestResourceStream(
                        "FcDocGenerator." + iFileName).CopyTo(stream);
                }
            }
            catch (Exception err)
            {
                System.Windows.MessageBox.Show("ファイル作成処理に失敗しました。" + System.Environment.NewLine
                    + "Excelファイルを閉じてから再度実行してください。" + System.Environment.NewLine + err.Message,
                    "帳票フォーマット出力", System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation);

                return false;
            }

            // The workbook is opened from the copied file, so the embedded template itself is
            // never changed.
            XLWorkbook workbook = new XLWorkbook(pathNm + "\\" + oFileName);

            // 通所介護計画書 and 地域密着型通所介護計画書 share one writer, so their templates need the same cell
            // layout.
            switch (selFileNm)
            {
                case "興味関心シート":
                    SetValue_興味関心シート(ref workbook);
                    break;
                case "居宅訪問シート":
                    SetValue_居宅訪問シート(ref workbook);
                    break;
                case "個別機能訓練計画書":
                    SetValue_個別機能訓練計画書(ref workbook);
                    break;
                case "通所介護計画書":
                case "地域密着型通所介護計画書":
                    SetValue_通所介護計画書(ref workbook);
                    break;
                case "通所_訪問リハビリテーション計画書アセスメント_縦":
                    SetValue_通所_訪問リハビリテーション計画書アセスメント_縦(ref workbook);
                    break;

                case "通所_訪問リハビリテーション計画書アセスメント":
                    SetValue_通所_訪問リハビリテーション計画書アセスメント(ref workbook);
                    break;

                case "リハビリテーション計画書_縦":
                    SetValue_リハビリテーション計画書_縦(ref workbook);
                    break;

                case "リハビリテーション計画書":
                    SetValue_リハビリテーション計画書(ref workbook);
                    break;

                case "リハビリテーション会議録":
                    SetValue_リハビリテーション会議録(ref workbook);
                    break;

                case "プロセス管理票":
                    SetValue_プロセス管理票(ref workbook);
                    break;

                case "生活行為向上リハビリテーション実施計画":
                    SetValue_生活行為向上リハビリテーション実施計画(ref workbook);
                    break;
            }

            try
            {
                // Saves over the copy made above, under the same numbered name.
                workbook.SaveAs(pathNm + "\\" + oFileName);
            }
            catch (Exception err)
            {
                System.Windows.MessageBox.Show(
                "ファイル作成処理に失敗しました。" + System.Environment.NewLine
                + "Excelファイルを閉じてから再度実行してください。" + System.Environment.NewLine + err.Message,
                "帳票フォーマット出力", System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation);

                return false;
            }
            finally
            {
                // Disposed in finally, so the workbook is released whether or not the save
                // succeeded.
                workbook.Dispose();
            }

            return true;
        }
        #endregion

        /// <summary>
        /// Returns true after showing a message for the first failing check. The checks are: no
        /// user row selected; no enabled format selected; or, for the three formats that carry
        /// office data, "(未設定)" still chosen while the office list has two or more entries.
        /// </summary>
        private bool Is_InputError()
        {
            #region 対象利用者が未選択は不可
            if (lblNoDataMes.Visibility == System.Windows.Visibility.Visible
               || dgUser.SelectedIndex == -1)
            {
                System.Windows.MessageBox.Show(
                    "出力対象の利用者が選択されていません。",
                    "帳票フォーマット出力", System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation);
                return true;
            }
            #endregion

            #region フォーマットが未選択は不可
            bool isEnabled = false;
            foreach (ListBoxItem item in lstPrint.SelectedItems)
            {
                if (item.IsEnabled)
                {
                    isEnabled = true;
                    break;
                }
            }
            if (!isEnabled)
            {
                System.Windows.MessageBox.Show(
                    "出力対象のフォーマットが選択されていません。",
                    "帳票フォーマット出力", System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation);
                return true;
            }
            #endregion

            #region 事業所は必須指定のため、未設定は不可
            // 事業所選択肢の件数が2件以上存在する場合のみ、事業所の選択を必須とする。
            foreach (var item in lstPrint.SelectedItems)
            {
                // Each selected format is checked, and the first format needing an office stops
                // the check with a message and focus on the office combo.
                ListBoxItem lbItem = (ListBoxItem)item;
                switch (lbItem.Content.ToString())
                {
                    case "個別機能訓練計画書":
                    case "通所介護計画書":
                    case "地域密着型通所介護計画書":
                        // An item count above 1 means Make_cboOffice inserted "(未設定)" at index 0,
                        // so index 0 means no office is chosen. With one office, index 0 is that
                        // office and passes.
                        if (cboOffice.Items.Count > 1 && cboOffice.SelectedIndex == 0)
                        {
                            System.Windows.MessageBox.Show(
                                "出力対象の事業所が選択されていません。",
                                "帳票フォーマット出力", System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation);
                            cboOffice.Focus();
                            return true;
                        }
                        break;
                    default:
                        break;
                }
            }
            #endregion
            return false;
        }
        /// <summary>
        /// Hides and clears the suggestion list unless focus has moved to a ListBox or ListBoxItem,
        /// and does nothing when the window has no focused element. The check is by type, so focus
        /// on any list box in the window keeps the list open.
        /// </summary>
        private void HideJudge_lstLstUpUser()
        {
            if (FocusManager.GetFocusedElement(this) == null) return;

            // フォーカス先がlstLstUpUserとその兄弟要素だったら終了する。
            if (FocusManager.GetFocusedElement(this).GetType() == typeof(ListBoxItem)
             || FocusManager.GetFocusedElement(this).GetType() == typeof(ListBox)) return;

            // 一覧隠して終わる
            lstLstUpUser.Items.Clear();
            lstLstUpUser.Visibility = Visibility.Hidden;
        }
        #endregion

        #region 各シートに値をセットする関数
        /// <summary>
        /// Interest sheet: today's date as era year, month and day on row 1, then name, gender,
        /// birthday parts, age and care level on row 3 of the first sheet. The birthday and age
        /// cells are left untouched when 生年月日 does not parse.
        /// </summary>
        private void SetValue_興味関心シート(ref XLWorkbook workbook)
        {
            IXLWorksheet firstSheet = workbook.Worksheet(1);
            DataRowView selectDataRow = (DataRowView)this.dgUser.SelectedItem;

            firstSheet.Cell("AM1").Value = Lib.Get_WarekiEraYearAs元Or0(System.DateTime.Today);
            firstSheet.Cell("AQ1").Value = System.DateTime.Today.Month.ToString();
            firstSheet.Cell("AT1").Value = System.DateTime.Today.Day.ToString();

            firstSheet.Cell("F3").Value = selectDataRow.Row["氏名"].ToString() + SAMA;
            firstSheet.Cell("R3").Value = selectDataRow.Row["性別"].ToString();

            DateTime birthday;
            if (DateTime.TryParse(selectDataRow.Row["生年月日"].ToString(), out birthday))
            {
                firstSheet.Cell("Y3").Value = Lib.Get_WarekiEraYearAs元Or0(birthday);
                firstSheet.Cell("AC3").Value = birthday.Month.ToString();
                firstSheet.Cell("AF3").Value = birthday.Day.ToString();
                firstSheet.Cell("AL3").Value = Lib.Get_Age(birthday);
            }
            firstSheet.Cell("AS3").Value = selectDataRow.Row["要介護状態区分等"].ToString();
        }
        /// <summary>
        /// Writes the same header to both of the first two worksheets, so the template must have at
        /// least two.
        /// </summary>
        private void SetValue_居宅訪問シート(ref XLWorkbook workbook)
        {
            DataRowView selectDataRow = (DataRowView)this.dgUser.SelectedItem;

            for (int sheetIndex = 1; sheetIndex <= 2; sheetIndex++)
            {
                workbook.Worksheet(sheetIndex).Cell("H3").Value = selectDataRow.Row["氏名"].ToString() + SAMA;
                DateTime birthday;
                if (DateTime.TryParse(selectDataRow.Row["生年月日"].ToString(), out birthday))
                {
                    workbook.Worksheet(sheetIndex).Cell("AF3").Value = Lib.Get_WarekiEraYearAs元Or0(birthday);
                    workbook.Worksheet(sheetIndex).Cell("AJ3").Value = birthday.Month.ToString();
                    workbook.Worksheet(sheetIndex).Cell("AM3").Value = birthday.Day.ToString();
                }
                workbook.Worksheet(sheetIndex).Cell("AT3").Value = selectDataRow.Row["性別"].ToString();
                workbook.Worksheet(sheetIndex).Cell("AQ4").Value = selectDataRow.Row["要介護状態区分等"].ToString();
            }
        }
        /// <summary>
        /// Writes today's date, reading, name, gender, birthday and age, and the creating user.
        /// When an office is selected, it also writes that office's details on rows 63 and 64. The
        /// office query must return exactly one row; otherwise a message is shown, but Create_File
        /// still saves the file without the office block.
        /// </summary>
        private void SetValue_個別機能訓練計画書(ref XLWorkbook workbook)
        {
            IXLWorksheet firstSheet = workbook.Worksheet(1);
            DataRowView selectDataRow = (DataRowView)this.dgUser.SelectedItem;

            firstSheet.Cell("F3").Value = Lib.Get_WarekiEraYearAs元Or0(System.DateTime.Today);
            firstSheet.Cell("J3").Value = System.DateTime.Today.Month.ToString();
            firstSheet.Cell("M3").Value = System.DateTime.Today.Day.ToString();

            firstSheet.Cell("F4").Value = selectDataRow.Row["ﾌﾘｶﾞﾅ"].ToString();
            firstSheet.Cell("F5").Value = selectDataRow.Row["氏名"].ToString() + SAMA;
            firstSheet.Cell("N5").Value = selectDataRow.Row["性別"].ToString();

            DateTime birthday;
            if (DateTime.TryParse(selectDataRow.Row["生年月日"].ToString(), out birthday))
            {
                firstSheet.Cell("Q5").Value = Lib.Get_WarekiEraYearAs元Or0(birthday);
                firstSheet.Cell("U5").Value = birthday.Month.ToString();
                firstSheet.Cell("X5").Value = birthday.Day.ToString();
                firstSheet.Cell("AB5").Value = Lib.Get_Age(birthday);
            }
            // A leading space is put before App._MakeUser in the cell.
            firstSheet.Cell("AM3").Value = " " + App._MakeUser;
            if (cboOffice.SelectedValue == null) return;
            DataTable dtJigyosyo = SqlLib.GetDataTable_M_登録情報_サービス事業者(cboOffice.SelectedValue.ToString());
            // Zero or several rows both count as failure; only a single matching office is
            // written.
            if (dtJigyosyo.Rows.Count != 1)
            {
                System.Windows.MessageBox.Show("事業所情報の取得に失敗しました。",
                       "帳票フォーマット出力", System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Stop);
            }
            else
            {
                firstSheet.Cell("G63").Value = Get_Select事業所名();
                firstSheet.Cell("R63").Value = dtJigyosyo.Rows[0]["住所_郵便番号"].ToString();
                // The four address columns are joined with no separator between them.
                firstSheet.Cell("X63").Value = dtJigyosyo.Rows[0]["住所_都道府県"].ToString()
                                                + dtJigyosyo.Rows[0]["住所_市区町村"].ToString()
                                                + dtJigyosyo.Rows[0]["住所_その他"].ToString()
                                                + dtJigyosyo.Rows[0]["住所_その他2"].ToString();
                firstSheet.Cell("G64").Value = dtJigyosyo.Rows[0]["事業所番号"].ToString();
                firstSheet.Cell("S64").Value = dtJigyosyo.Rows[0]["TEL"].ToString();
                firstSheet.Cell("AC64").Value = dtJigyosyo.Rows[0]["FAX"].ToString();
            }
        }
        /// <summary>
        /// Same cells and office handling as SetValue_個別機能訓練計画書, so the two templates must share
        /// these positions.
        /// </summary>
        private void SetValue_通所介護計画書(ref XLWorkbook workbook)
        {
            IXLWorksheet firstSheet = workbook.Worksheet(1);
            DataRowView selectDataRow = (DataRowView)this.dgUser.SelectedItem;

            firstSheet.Cell("F3").Value = Lib.Get_WarekiEraYearAs元Or0(System.DateTime.Today);
            firstSheet.Cell("J3").Value = System.DateTime.Today.Month.ToString();
            firstSheet.Cell("M3").Value = System.DateTime.Today.Day.ToString();

            firstSheet.Cell("F4").Value = selectDataRow.Row["ﾌﾘｶﾞﾅ"].ToString();
            firstSheet.Cell("F5").Value = selectDataRow.Row["氏名"].ToString() + SAMA;
            firstSheet.Cell("N5").Value = selectDataRow.Row["性別"].ToString();

            DateTime birthday;
            if (DateTime.TryParse(selectDataRow.Row["生年月日"].ToString(), out birthday))
            {
                firstSheet.Cell("Q5").Value = Lib.Get_WarekiEraYearAs元Or0(birthday);
                firstSheet.Cell("U5").Value = birthday.Month.ToString();
                firstSheet.Cell("X5").Value = birthday.Day.ToString();
                firstSheet.Cell("AB5").Value = Lib.Get_Age(birthday);
            }
            firstSheet.Cell("AM3").Value = " " + App._MakeUser;
            if (cboOffice.SelectedValue == null) return;
            DataTable dtJigyosyo = SqlLib.GetDataTable_M_登録情報_サービス事業者(cboOffice.SelectedValue.ToString());
            if (dtJigyosyo.Rows.Count != 1)
            {
                System.Windows.MessageBox.Show("事業所情報の取得に失敗しました。",
                       "帳票フォーマット出力", System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Stop);
            }
            else
            {
                firstSheet.Cell("G63").Value = Get_Select事業所名();
                firstSheet.Cell("R63").Value = dtJigyosyo.Rows[0]["住所_郵便番号"].ToString();
                firstSheet.Cell("X63").Value = dtJigyosyo.Rows[0]["住所_都道府県"].ToString()
                                                + dtJigyosyo.Rows[0]["住所_市区町村"].ToString()
                                                + dtJigyosyo.Rows[0]["住所_その他"].ToString()
                                                + dtJigyosyo.Rows[0]["住所_その他2"].ToString();
                firstSheet.Cell("G64").Value = dtJigyosyo.Rows[0]["事業所番号"].ToString();
                firstSheet.Cell("S64").Value = dtJigyosyo.Rows[0]["TEL"].ToString();
                firstSheet.Cell("AC64").Value = dtJigyosyo.Rows[0]["FAX"].ToString();
            }
        }
        /// <summary>
        /// Writes only today's date on row 2 and the user's name.
        /// </summary>
        private void SetValue_プロセス管理票(ref XLWorkbook workbook)
        {
            IXLWorksheet firstSheet = workbook.Worksheet(1);
            DataRowView selectDataRow = (DataRowView)this.dgUser.SelectedItem;

            firstSheet.Cell("BA2").Value = Lib.Get_WarekiEraYearAs元Or0(System.DateTime.Today);
            firstSheet.Cell("BF2").Value = System.DateTime.Today.Month.ToString();
            firstSheet.Cell("BI2").Value = System.DateTime.Today.Day.ToString();

            firstSheet.Cell("G2").Value = selectDataRow.Row["氏名"].ToString() + SAMA;
        }
        /// <summary>
        /// Today's date goes to two places, row 2 at the right and row 4 at the left; the parts are
        /// computed once, so both places match.
        /// </summary>
        private void SetValue_リハビリテーション会議録(ref XLWorkbook workbook)
        {
            IXLWorksheet firstSheet = workbook.Worksheet(1);
            DataRowView selectDataRow = (DataRowView)this.dgUser.SelectedItem;

            string nengo = Lib.Get_WarekiEraYearAs元Or0(System.DateTime.Today);
            string month = System.DateTime.Today.Month.ToString();
            string day = System.DateTime.Today.Day.ToString();

            firstSheet.Cell("AT2").Value = nengo;
            firstSheet.Cell("AX2").Value = month;
            firstSheet.Cell("BA2").Value = day;
            firstSheet.Cell("F4").Value = nengo;
            firstSheet.Cell("J4").Value = month;
            firstSheet.Cell("M4").Value = day;
            firstSheet.Cell("G2").Value = selectDataRow.Row["氏名"].ToString() + SAMA;
        }
        /// <summary>
        /// Vertical rehabilitation plan: today's date and the name, both on row 3.
        /// </summary>
        private void SetValue_リハビリテーション計画書_縦(ref XLWorkbook workbook)
        {
            IXLWorksheet firstSheet = workbook.Worksheet(1);
            DataRowView selectDataRow = (DataRowView)this.dgUser.SelectedItem;

            firstSheet.Cell("AE3").Value = Lib.Get_WarekiEraYearAs元Or0(System.DateTime.Today);
            firstSheet.Cell("AI3").Value = System.DateTime.Today.Month.ToString();
            firstSheet.Cell("AL3").Value = System.DateTime.Today.Day.ToString();
            firstSheet.Cell("F3").Value = selectDataRow.Row["氏名"].ToString() + SAMA;
        }
        /// <summary>
        /// Same values as the vertical version, at different columns of row 3.
        /// </summary>
        private void SetValue_リハビリテーション計画書(ref XLWorkbook workbook)
        {
            IXLWorksheet firstSheet = workbook.Worksheet(1);
            DataRowView selectDataRow = (DataRowView)this.dgUser.SelectedItem;

            firstSheet.Cell("AM3").Value = Lib.Get_WarekiEraYearAs元Or0(System.DateTime.Today);
            firstSheet.Cell("AQ3").Value = System.DateTime.Today.Month.ToString();
            firstSheet.Cell("AT3").Value = System.DateTime.Today.Day.ToString();
            firstSheet.Cell("F3").Value = selectDataRow.Row["氏名"].ToString() + SAMA;
        }
        /// <summary>
        /// Today's date on row 1 and the name on row 3.
        /// </summary>
        private void SetValue_生活行為向上リハビリテーション実施計画(ref XLWorkbook workbook)
        {
            IXLWorksheet firstSheet = workbook.Worksheet(1);
            DataRowView selectDataRow = (DataRowView)this.dgUser.SelectedItem;

            firstSheet.Cell("AT1").Value = Lib.Get_WarekiEraYearAs元Or0(System.DateTime.Today);
            firstSheet.Cell("AX1").Value = System.DateTime.Today.Month.ToString();
            firstSheet.Cell("BA1").Value = System.DateTime.Today.Day.ToString();
            firstSheet.Cell("E3").Value = selectDataRow.Row["氏名"].ToString() + SAMA;
        }

        /// <summary>
        /// Assessment sheet: today's date on row 1; name, gender, birthday parts, age and care
        /// level on row 3. The birthday and age cells stay empty when 生年月日 does not parse.
        /// </summary>
        private void SetValue_通所_訪問リハビリテーション計画書アセスメント(ref XLWorkbook workbook)
        {
            IXLWorksheet firstSheet = workbook.Worksheet(1);
            DataRowView selectDataRow = (DataRowView)this.dgUser.SelectedItem;

            firstSheet.Cell("AR1").Value = Lib.Get_WarekiEraYearAs元Or0(System.DateTime.Today);
            firstSheet.Cell("AW1").Value = System.DateTime.Today.Month.ToString();
            firstSheet.Cell("AZ1").Value = System.DateTime.Today.Day.ToString();

            firstSheet.Cell("F3").Value = selectDataRow.Row["氏名"].ToString() + SAMA;
            firstSheet.Cell("Q3").Value = selectDataRow.Row["性別"].ToString();

            DateTime birthday;
            if (DateTime.TryParse(selectDataRow.Row["生年月日"].ToString(), out birthday))
            {
                firstSheet.Cell("X3").Value = Lib.Get_WarekiEraYearAs元Or0(birthday);
                firstSheet.Cell("AB3").Value = birthday.Month.ToString();
                firstSheet.Cell("AD3").Value = birthday.Day.ToString();
                firstSheet.Cell("AJ3").Value = Lib.Get_Age(birthday);
            }
            firstSheet.Cell("AQ3").Value = selectDataRow.Row["要介護状態区分等"].ToString();
        }

        /// <summary>
        /// Same values as the horizontal assessment, at columns moved for the vertical layout.
        /// </summary>
        private void SetValue_通所_訪問リハビリテーション計画書アセスメント_縦(ref XLWorkbook workbook)
        {
            IXLWorksheet firstSheet = workbook.Worksheet(1);
            DataRowView selectDataRow = (DataRowView)this.dgUser.SelectedItem;

            firstSheet.Cell("AV1").Value = Lib.Get_WarekiEraYearAs元Or0(System.DateTime.Today);
            firstSheet.Cell("AZ1").Value = System.DateTime.Today.Month.ToString();
            firstSheet.Cell("BC1").Value = System.DateTime.Today.Day.ToString();

            firstSheet.Cell("F3").Value = selectDataRow.Row["氏名"].ToString() + SAMA;
            firstSheet.Cell("S3").Value = selectDataRow.Row["性別"].ToString();

            DateTime birthday;
            if (DateTime.TryParse(selectDataRow.Row["生年月日"].ToString(), out birthday))
            {
                firstSheet.Cell("AA3").Value = Lib.Get_WarekiEraYearAs元Or0(birthday);
                firstSheet.Cell("AE3").Value = birthday.Month.ToString();
                firstSheet.Cell("AH3").Value = birthday.Day.ToString();
                firstSheet.Cell("AP3").Value = Lib.Get_Age(birthday);
            }
            firstSheet.Cell("AY3").Value = selectDataRow.Row["要介護状態区分等"].ToString();
        }

        #endregion

        /// <summary>
        /// Office name for the sheet: the combo's displayed text without its first 11 characters.
        /// The text must be at least 11 characters long, or Substring throws.
        /// </summary>
        private string Get_Select事業所名()
        {
            return cboOffice.Text.Substring(11);
        }
    }
}
