/*
 * Shows a modal list of the user's pharmacy applications and lets the user delete an application
 * or unlink a pharmacy. ShowDialogForm stores the user key, resolves the local user ID, fills the
 * user panel and loads the grid through DisplayPharmacyDataList before the dialog opens. The
 * dialog is shown only if that first load returns OK. Each row joins a remote status entry with
 * local pharmacy-name and patient-number lookups, and keeps the application ID in a hidden seventh
 * column. The cell-click handler and the add button call the remote operations and then reload the
 * grid through the same loader.
 */
using System;
using System.Collections.Generic;
using System.Threading.Tasks;
using System.Windows.Forms;
using System.Drawing;

using FcDalriroMedicineNoteProvider.Logic;
using FcDalriroMedicineNoteProvider.Util;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.DataAccess;
using FcDalriroMedicineNoteProvider.Response;

namespace FcDalriroMedicineNoteProvider.UI
{
    public partial class PharmacyListForm : BaseForm
    {
        /// <summary>
        /// Set by ShowDialogForm and read by every reload and by the registration form, so it must
        /// be assigned before DisplayPharmacyDataList first runs.
        /// </summary>
        private string RiyosyaKey = "";

        /// <summary>
        /// String form of the local user's ID, or empty when no user record exists for the key;
        /// passed to the patient lookup and to unlinking.
        /// </summary>
        private string UserId = "";

        public PharmacyListForm()
        {
            InitializeComponent();
            // Replaces the title set in InitializeComponent.
            this.Text = "お薬情報：かかりつけ薬局登録一覧";
            #region グリッド補正
            this.CustomDataGridView1.SetMinRowsCount(3);
            DataGridViewTextBoxColumn colCol1 = new DataGridViewTextBoxColumn();
            DataGridViewTextBoxColumn colCol2 = new DataGridViewTextBoxColumn();
            DataGridViewTextBoxColumn colCol3 = new DataGridViewTextBoxColumn();
            DataGridViewTextBoxColumn colCol4 = new DataGridViewTextBoxColumn();
            DataGridViewButtonColumn colCol5 = new DataGridViewButtonColumn();
            DataGridViewButtonColumn colCol6 = new DataGridViewButtonColumn();
            DataGridViewTextBoxColumn colCol7 = new DataGridViewTextBoxColumn();
            colCol1.HeaderText = "薬局店舗名";
            colCol1.Width = 240;
            colCol2.HeaderText = "薬局店舗ID";
            colCol2.Width = 85;
            colCol3.HeaderText = "患者番号";
            colCol3.Width = 100;
            colCol4.HeaderText = "利用申請\r\nステータス";
            colCol4.Width = 75;
            // A button cell that uses the column text reports that text as its Value, and the
            // click handler recognises this button by comparing against this exact string, so the
            // two must change together.
            colCol5.Text = "利用申請削除";
            colCol5.UseColumnTextForButtonValue = true;
            colCol5.Width = 95;
            // Same rule as the other button column; the handler's comparison must include the line
            // break.
            colCol6.Text = "かかりつけ\r\n薬局削除";
            colCol6.UseColumnTextForButtonValue = true;
            colCol6.Width = 125;
            colCol7.HeaderText = "申請ID";
            // Holds the application ID that the click handler reads when deleting an application;
            // it is never shown.
            colCol7.Visible = false;
            // Discards the designer-defined bound columns so the grid holds only these seven. The
            // rest of the form addresses cells by index: 0 name, 1 shop ID, 2 patient number, 3
            // status, 4 and 5 buttons, 6 application ID.
            this.CustomDataGridView1.Columns.Clear();
            this.CustomDataGridView1.Columns.AddRange(new DataGridViewColumn[] { colCol1, colCol2, colCol3, colCol4, colCol5, colCol6, colCol7 });
            this.CustomDataGridView1.SetDisplayColumnsCount(6);
            this.CustomDataGridView1.Columns[3].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
            this.CustomDataGridView1.ScrollBars = ScrollBars.None;
            this.CustomDataGridView1.ScrollBars = ScrollBars.Vertical;
            foreach (DataGridViewColumn col in CustomDataGridView1.Columns)
            {
                col.SortMode = DataGridViewColumnSortMode.NotSortable;
                col.HeaderCell.SortGlyphDirection = SortOrder.None;
            }
            #endregion
        }

        /// <summary>
        /// 連携薬局一覧を表示します
        /// </summary>
        public async Task<EmnResult> ShowDialogForm(string riyosyaKey)
        {
            RiyosyaKey = riyosyaKey;

            //利用者情報取得
            UserDataAccess userAccess = new UserDataAccess();
            UserData user = userAccess.GetUserData(riyosyaKey);
            if (user != null)
                UserId = user.UserId.ToString();
            else
                UserId = "";

            this.userDataTablePanel1.DisplayData(RiyosyaKey);

            // Runs the first load before the dialog opens. On NG, including an exception caught
            // inside the loader, the dialog is never shown and the caller receives the failure
            // result.
            var result = await DisplayPharmacyDataList();
            if (result.Result.Equals(EmnResultCode.OK))
            {
                return this.ShowDialogForm();
            }
            else
            {
                MessageBox.Show("かかりつけ薬局一覧の取得に失敗しました");
                return result;
            }
        }

        /// <summary>
        /// 連携薬局一覧を表示する
        /// </summary>
        /// <returns></returns>
        private async Task<EmnResult> DisplayPharmacyDataList()
        {
            // Both buttons stay disabled while the awaited calls run, so neither can start another
            // operation meanwhile. The finally block re-enables them on every exit path, including
            // the early null-response return.
            this.pharmacyAddButton.Enabled = false;
            this.closeButton.Enabled = false;

            EmnResult result = new EmnResult();

            try
            {

                //申請一覧取得
                MedicineReportStatusResponse response = await EmnLogic.GetMedicineReportStatusList(this.RiyosyaKey);
                // Returning here leaves the previous rows in place, because the grid has not been
                // cleared yet.
                if (response == null)
                {
                    result.Result = EmnResultCode.NG;
                    result.Message = "かかりつけ薬局一覧の取得に失敗しました";
                    return result;
                }

                MedicineReportStatusMember member = response.ApplicationStatus;
                List<MedicineReportStatusDetail> detailList = member.ApplicationStatusLists;

                //薬局一覧画面初期化
                this.CustomDataGridView1.Rows.Clear();
                // Rows are appended to a just-cleared grid, so this counter always equals the
                // index of the row just added.
                int no = 0;
                foreach (MedicineReportStatusDetail detail in detailList)
                {
                    this.CustomDataGridView1.Rows.Add();

                    //薬局名
                    this.CustomDataGridView1.Rows[no].Cells[0].Value = "";
                    PharmacyDataAccess pharmacyDataAccess = new PharmacyDataAccess();
                    var pharmacyData = pharmacyDataAccess.GetPharmacyData(detail.ShopId);
                    // Cell 0 stays an empty string when the local lookup yields no primary key,
                    // for example for a shop not stored locally.
                    if (!String.IsNullOrEmpty(pharmacyData.PrimaryKey))
                    {
                        this.CustomDataGridView1.Rows[no].Cells[0].Value = pharmacyData.Name;
                    }

                    //患者番号の取得
                    PatientDataAccess patientDataAccess = new PatientDataAccess();
                    var patientData = patientDataAccess.GetPatientData(this.UserId, detail.ShopId);
                    // Cell 2 is left unset when no patient number is stored for this user and
                    // shop.
                    if (!String.IsNullOrEmpty(patientData.PatientNumber))
                    {
                        this.CustomDataGridView1.Rows[no].Cells[2].Value = patientData.PatientNumber;
                    }

                    //店舗ID
                    this.CustomDataGridView1.Rows[no].Cells[1].Value = detail.ShopId;

                    //申請ステータス
                    this.CustomDataGridView1.Rows[no].Cells[3].Value = ((ApprovalStatus)detail.ApprovalStatus).MyObtainStatus();

                    //申請ID
                    this.CustomDataGridView1.Rows[no].Cells[6].Value = detail.Id;

                    no++;
                }

                // The widths are set after LayoutAdjustment, so these are the values the grid ends
                // with. Columns 1 and 5 differ from the constructor's widths (95 instead of 85,
                // 115 instead of 125).
                CustomDataGridView1.LayoutAdjustment();
                this.CustomDataGridView1.Columns[0].Width = 240;
                this.CustomDataGridView1.Columns[1].Width = 95;
                this.CustomDataGridView1.Columns[2].Width = 100;
                this.CustomDataGridView1.Columns[3].Width = 75;
                this.CustomDataGridView1.Columns[4].Width = 95;
                this.CustomDataGridView1.Columns[5].Width = 115;

                result.Result = EmnResultCode.OK;
                return result;
            }
            catch (Exception ex)
            {
                // Any exception, including one from a response without a status member or list,
                // becomes NG with the exception text as its message.
                LogUtils.putException(ex);
                result.Result = EmnResultCode.NG;
                result.Message = ex.Message;
                return result;
            }
            finally
            {
                this.pharmacyAddButton.Enabled = true;
                this.closeButton.Enabled = true;
            }
        }

        private void closeButton_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// 連携薬局解除
        /// </summary>
        /// <param name="userId"></param>
        /// <param name="shopId"></param>
        /// <param name="isShowMessage"></param>
        /// <returns></returns>
        private async Task<EmnResult> RemoveDragStore(string userId, string shopId, bool isShowMessage = true)
        {
            // On OK the grid is reloaded and the reload's result is returned. On failure the
            // remote message is shown and the grid keeps its rows.
            var result = await EmnLogic.RemoveMyDrugStore(userId, shopId);
            if (result.Result.Equals(EmnResultCode.OK))
            {
                // The application-delete path passes false here, so it shows only its own deletion
                // message.
                if (isShowMessage) MessageBox.Show("連携を解除しました。");
                return await DisplayPharmacyDataList();
            }
            else
            {
                MessageBox.Show(result.Message);
                return result;
            }
        }

        /// <summary>
        /// 連携申請削除
        /// </summary>
        /// <param name="ApplicationId">申請ID</param>
        /// <returns></returns>
        private async Task<EmnResult> DeleteApplication(string ApplicationId)
        {
            var result = await EmnLogic.DeleteMedicineReport(ApplicationId);
            if (result.Result.Equals(EmnResultCode.OK))
            {
                MessageBox.Show("申請を削除しました。");
                return await DisplayPharmacyDataList();
            }
            else
            {
                MessageBox.Show(result.Message);
                return result;
            }
        }

        private async void CustomDataGridView1_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            // Clicks on the header row report row index -1 and are ignored.
            if (e.ColumnIndex >= 0 && e.RowIndex >= 0)
            {
                //申請削除
                if (CustomDataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value != null && CustomDataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.Equals("利用申請削除"))
                {

                    DialogResult result = MessageBox.Show("申請を削除しますか？", this.Text, MessageBoxButtons.YesNo);
                    if (result == DialogResult.Yes)
                    {
                        // Without an application ID in cell 6, no remote call is made.
                        if (CustomDataGridView1.Rows[e.RowIndex].Cells[6].Value != null)
                        {
                            string applicationId = CustomDataGridView1.Rows[e.RowIndex].Cells[6].Value.ToString();
                            if (CustomDataGridView1.Rows[e.RowIndex].Cells[1].Value != null)
                            {
                                // When the row has a shop ID, the pharmacy is unlinked first, and
                                // that call already reloads the grid. Its result is not inspected,
                                // so the application is deleted whether or not unlinking
                                // succeeded.
                                var unlinkResult = await RemoveDragStore(UserId, CustomDataGridView1.Rows[e.RowIndex].Cells[1].Value.ToString(), false);
                            }
                            // The application ID was read from cell 6 before the grid could be
                            // reloaded.
                            await DeleteApplication(applicationId);
                        }
                        else
                        {
                            //申請ID等の取得に失敗した
                            MessageBox.Show("「申請ID」が不正なため、申請を削除できませんでした。");
                        }
                    }
                }
                //連携解除
                else if (CustomDataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value != null && CustomDataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.Equals("かかりつけ\r\n薬局削除"))
                {
                    DialogResult result = MessageBox.Show("連携を解除しますか？", this.Text
                        , MessageBoxButtons.YesNo);
                    if (result == DialogResult.Yes)
                    {
                        // A null shop ID in cell 1 shows an error instead of calling the service.
                        if (CustomDataGridView1.Rows[e.RowIndex].Cells[1].Value != null)
                        {
                            //通常ルート
                            await RemoveDragStore(UserId, CustomDataGridView1.Rows[e.RowIndex].Cells[1].Value.ToString());
                        }
                        else
                        {
                            //薬局店舗ID等の取得に失敗した
                            MessageBox.Show("「薬局店舗ID」が不正なため、連携を解除できませんでした。");
                        }
                    }
                }
            }
        }

        /// <summary>
        /// かかりつけ薬局登録ボタンクリック
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private async void pharmacyAddButton_Click(object sender, EventArgs e)
        {
            // The registration form's ShowDialogForm returns its result directly rather than a
            // task, so the reload below starts only after that dialog closes.
            var form = new PharmacyRegistrationForm();
            var result = form.ShowDialogForm(RiyosyaKey);

            // Both OK and NG trigger a reload. Any other result code leaves the grid as it was.
            if (result.Result == EmnResultCode.OK || result.Result == EmnResultCode.NG)
            {
                await DisplayPharmacyDataList();
            }
        }

        /// <summary>
        /// Fills every cell of the first table-layout column with the form's BaseColor; other
        /// columns keep their default painting.
        /// </summary>
        private void tableLayoutPanel1_CellPaint(object sender, TableLayoutCellPaintEventArgs e)
        {
            if (e.Column == 0)
            {
                e.Graphics.FillRectangle(new SolidBrush(this.BaseColor), e.CellBounds);
            }
        }
    }
}
