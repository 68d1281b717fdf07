/*
 * Shows a list of medicine-note records for one person, under a header panel with that person's
 * name, gender, age, insurance term, application division, care-level icon and room remark.
 * ShowDialogForm is the entry point: it stores the key, fills the header, loads all records into
 * DataList and then picks a month in the combo box. Each change of that selection runs
 * comboBox1_SelectedIndexChanged, which filters DataList by month (or takes all for key 0) and
 * passes the result to DisplayMedicineNoteDataList to rebuild the grid. Clicking a row's detail
 * button opens MedicineNoteDetailForm for that row's hidden ID.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using FCLib;
using FcDalriroMedicineNoteProvider.DataAccess;
using FcDalriroMedicineNoteProvider.Model;

namespace FcDalriroMedicineNoteProvider.UI
{
	public class MedicineNoteListForm : BaseForm
	{
		private CustomDataGridView CustomDataGridView1;
		private Button closeButton;
		private ComboBox comboBox1;
		private Label label1;
		private PictureBox pictureBox1;
		private PictureBox pictureBox2;
		private PictureBox careLevelPictureBox;
		private Label label2;
		private Label genderLabel;
		private Label ageLabel;
		private Label label3;
		private Label termLabel;
		private Label label4;
		private Label divisionLabel;
		private Label remarkLabel;
		private Label lastNameLabel;
		private Label lastNameKanaLabel;
		private Label firstNameLabel;
		private Label firstNameKanaLabel;

		/// <summary>
		/// Each string is both the column Name and its header text, and cells and columns are
		/// looked up by these values elsewhere, so changing one also changes the lookup key.
		/// </summary>
		protected string IdColumnText = "ID";
		protected string DateColumnText = "調剤年月日";
		protected string DrugstoreNameColumnText = "調剤薬局名";
		protected string HospitalNameColumnText = "医療機関名";
		protected string DoctorStatusColumnText = "医師氏名・診療科名";
		protected string ButtonColumnText = "詳細";

		/// <summary>
		/// Set only by ShowDialogForm, and every lookup in DisplayRiyosyaPanel uses it, so that
		/// method must run after the assignment.
		/// </summary>
		protected string RiyosyaKey = "";

		/// <summary>
		/// Holds every record for the person, unfiltered; the combo handler builds filtered lists
		/// from it and never changes it.
		/// </summary>
		private List<MedicineNoteDetailData> DataList = new List<MedicineNoteDetailData>();

		private IContainer components = null;

		public MedicineNoteListForm()
		{
			InitializeComponent();
			InitializeControls();
		}

		/// <summary>
		/// Stores the key, fills the header, loads the records and chooses the starting month, then
		/// shows the form through the base ShowDialogForm and returns its result.
		/// </summary>
		public EmnResult ShowDialogForm(string riyosyaKey)
		{
			RiyosyaKey = riyosyaKey;

			//利用者情報
			DisplayRiyosyaPanel();

			//お薬情報
			UserDataAccess userDataAccess = new UserDataAccess();
			UserData user = userDataAccess.GetUserData(RiyosyaKey);

			MedicineNoteDetailDataAccess medicineNoteDetailDataAccess = new MedicineNoteDetailDataAccess();
			DataList = medicineNoteDetailDataAccess.GetMedicineNoteDetailDataList(user.UserId);
			// Leaves the grid empty until a month selection below fills it.
			DisplayMedicineNoteDataList(new List<MedicineNoteDetailData>());

			if (0 < DataList.Count)
			{
				int idx = 0;
				// Index 0 is the all item with key 0, so a match can only land on a month item;
				// when nothing matches, the selection stays at 0.
				foreach (cComboData combo in comboBox1.Items)
				{
					// 調剤年月が一致したらそれを起点とする
					if (fc.d日付関係.西暦YM_Int(DataList[0].DosageDate).ToString().Equals(combo.内部キー))
					{
						comboBox1.SelectedIndex = idx;
						break;
					}
					idx++;
				}
			}

			// お薬情報一覧取得の時に会員がチェックした月と一致するレコードが操作上表示されない場合があるので、苦肉の策として項目を変更するようにする
			if (comboBox1.SelectedIndex == 0)
			{
				// Setting SelectedIndex to its current value raises no SelectedIndexChanged, so
				// the grid cleared above would stay empty; moving to 1 and back to 0 makes the
				// handler run and show all records. Index 1 always exists because the month loop
				// adds at least the current month.
				comboBox1.SelectedIndex = 1;
				comboBox1.SelectedIndex = 0;
			}

			return ShowDialogForm();
		}

		private void InitializeControls()
		{
			Text = "お薬情報：お薬情報一覧";

			// 利用者パネル
			label2.BackColor = BaseColor;
			label3.BackColor = BaseColor;
			label4.BackColor = BaseColor;
			genderLabel.BackColor = BaseColor;
			ageLabel.BackColor = BaseColor;
			termLabel.BackColor = BaseColor;
			divisionLabel.BackColor = BaseColor;
			remarkLabel.BackColor = BaseColor;
			var LightGray = Color.FromArgb(235, 235, 235);
			lastNameKanaLabel.BackColor = LightGray;
			firstNameKanaLabel.BackColor = LightGray;
			lastNameLabel.BackColor = LightGray;
			firstNameLabel.BackColor = LightGray;

			// お薬情報一覧コンボ
			comboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
			// Key 0 means no month filter in comboBox1_SelectedIndexChanged.
			comboBox1.Items.Add(new cComboData("（すべて）", "0"));

			var month = DateTime.Today;
			// Adds one item per month, going back from the current month. The check runs after
			// stepping back, so the month whose integer is 201804 is the last item added; if the
			// current month is already earlier, only the current month is listed.
			while (true)
			{
				comboBox1.Items.Add(new cComboData(month.ToString("yyyy年MM月"), fc.d日付関係.西暦YM_Int(month).ToString()));
				month = month.AddMonths(-1);
				if (fc.d日付関係.西暦YM_Int(month) < 201804) break;
			}
			// The SelectedIndexChanged handler is attached in InitializeComponent, so this runs it
			// once with the still-empty DataList before any grid columns exist.
			comboBox1.SelectedIndex = 0;

			// お薬情報一覧
			CustomDataGridView1.SetMinRowsCount(4);

			// Hidden column holding MedicineReportId for the detail button.
			var dgvcIdColumn = new DataGridViewTextBoxColumn();
			dgvcIdColumn.Name = IdColumnText;
			dgvcIdColumn.HeaderText = IdColumnText;
			dgvcIdColumn.Visible = false;

			var dgvcDateColumn = new DataGridViewTextBoxColumn();
			dgvcDateColumn.Name = DateColumnText;
			dgvcDateColumn.HeaderText = DateColumnText;
			dgvcDateColumn.Width = 80;

			var dgvcDrugstoreNameColumn = new DataGridViewTextBoxColumn();
			dgvcDrugstoreNameColumn.Name = DrugstoreNameColumnText;
			dgvcDrugstoreNameColumn.HeaderText = DrugstoreNameColumnText;
			dgvcDrugstoreNameColumn.Width = 195;

			var dgvcHospitalNameColumn = new DataGridViewTextBoxColumn();
			dgvcHospitalNameColumn.Name = HospitalNameColumnText;
			dgvcHospitalNameColumn.HeaderText = HospitalNameColumnText;
			dgvcHospitalNameColumn.Width = 195;

			var dgvcDoctorStatusColumn = new DataGridViewTextBoxColumn();
			dgvcDoctorStatusColumn.Name = DoctorStatusColumnText;
			dgvcDoctorStatusColumn.HeaderText = DoctorStatusColumnText;
			dgvcDoctorStatusColumn.Width = 200;

			// NullValue and Text put the button caption on every cell, since the cells hold no
			// value of their own.
			var dgvcButtonColumn = new DataGridViewButtonColumn();
			dgvcButtonColumn.DataPropertyName = "button";
			dgvcButtonColumn.Name = ButtonColumnText;
			dgvcButtonColumn.HeaderText = " ";
			dgvcButtonColumn.DefaultCellStyle.NullValue = ButtonColumnText;
			dgvcButtonColumn.Text = ButtonColumnText;
			dgvcButtonColumn.Width = 50;

			CustomDataGridView1.Columns.Clear();
			CustomDataGridView1.Columns.AddRange(new DataGridViewColumn[]
			{
				dgvcIdColumn,
				dgvcDateColumn,
				dgvcDrugstoreNameColumn,
				dgvcHospitalNameColumn,
				dgvcDoctorStatusColumn,
				dgvcButtonColumn
			});
			CustomDataGridView1.Columns[DateColumnText].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;

			CustomDataGridView1.SetDisplayColumnsCount(6);
		}

		/// <summary>
		/// Fills the header panel from lookups by RiyosyaKey: person data, insurance data and,
		/// outside 居宅版 mode, room data. Texts are cut to fit: kana to 10 characters, names to 5,
		/// the remark to 20.
		/// </summary>
		private void DisplayRiyosyaPanel()
		{
			RiyosyaDataAccess riyosyaDataAccess = new RiyosyaDataAccess();
			RiyosyaData riyosya = riyosyaDataAccess.GetRiyosyaData(RiyosyaKey);

			if (10 < riyosya.LastNameKana.Length)
			{
				lastNameKanaLabel.Text = riyosya.LastNameKana.Substring(0, 10);
			}
			else
			{
				lastNameKanaLabel.Text = riyosya.LastNameKana;
			}

			if (10 < riyosya.FirstNameKana.Length)
			{
				firstNameKanaLabel.Text = riyosya.FirstNameKana.Substring(0, 10);
			}
			else
			{
				firstNameKanaLabel.Text = riyosya.FirstNameKana;
			}

			if (5 < riyosya.GetLastName().Length)
			{
				lastNameLabel.Text = riyosya.GetLastName().Substring(0, 5);
			}
			else
			{
				lastNameLabel.Text = riyosya.GetLastName();
			}

			if (5 < riyosya.GetFirstName().Length)
			{
				firstNameLabel.Text = riyosya.GetFirstName().Substring(0, 5);
			}
			else
			{
				firstNameLabel.Text = riyosya.GetFirstName();
			}

			// 性別
			genderLabel.Text = riyosya.Gender;

			// 年齢
			if (riyosya.Birthday == xConst.NULL_DATE) ageLabel.Text = "";
			else ageLabel.Text = string.Format("{0}歳", fc.d日付関係.年齢(riyosya.Birthday, new DateTime(0)));

			// 有効期間、申請区分・・・保険者ページからとる
			InsuranceDataAccess insuranceDataAccess = new InsuranceDataAccess();
			InsuranceData insurance = insuranceDataAccess.GetInsuranceData(RiyosyaKey);
			// Term text is empty when there is no insurance record or the start date is unset; a
			// missing record also blanks the division and gives the undecided care icon.
			if ((insurance == null) || (insurance.StartDate == xConst.NULL_DATE))
			{
				termLabel.Text = "";
			}
			else
			{
				termLabel.Text = string.Format("{0}～{1}", fc.d日付関係.和暦YMD(insurance.StartDate, false), fc.d日付関係.和暦YMD(insurance.EndDate, false));
			}

			if ((insurance == null) || (insurance.State == null))
			{
				divisionLabel.Text = "";
			}
			else
			{
				// 初め２文字を削除
				divisionLabel.Text = insurance.State.Substring(2);
			}

			// 要介護アイコン・・・保険者ページからとる
			if ((insurance == null) || (insurance.CareLevel == null))
			{
				// A null record or CareLevel, and any value that matches none of the seven exact
				// strings below, gets this undecided icon.
				careLevelPictureBox.Image = Properties.Resources.アイコン_1_利用者情報_未定;
			}
			else if (insurance.CareLevel.Equals("要支援１"))
			{
				careLevelPictureBox.Image = Properties.Resources.アイコン_1_利用者情報_要支援1;
			}
			else if (insurance.CareLevel.Equals("要支援２"))
			{
				careLevelPictureBox.Image = Properties.Resources.アイコン_1_利用者情報_要支援2;
			}
			else if (insurance.CareLevel.Equals("要介護１"))
			{
				careLevelPictureBox.Image = Properties.Resources.アイコン_1_利用者情報_要介護1;
			}
			else if (insurance.CareLevel.Equals("要介護２"))
			{
				careLevelPictureBox.Image = Properties.Resources.アイコン_1_利用者情報_要介護2;
			}
			else if (insurance.CareLevel.Equals("要介護３"))
			{
				careLevelPictureBox.Image = Properties.Resources.アイコン_1_利用者情報_要介護3;
			}
			else if (insurance.CareLevel.Equals("要介護４"))
			{
				careLevelPictureBox.Image = Properties.Resources.アイコン_1_利用者情報_要介護4;
			}
			else if (insurance.CareLevel.Equals("要介護５"))
			{
				careLevelPictureBox.Image = Properties.Resources.アイコン_1_利用者情報_要介護5;
			}
			else
			{
				careLevelPictureBox.Image = Properties.Resources.アイコン_1_利用者情報_未定;
			}

			// 備考
			if (EmnProvider.Get居宅版())
			{
				remarkLabel.Text = "";
			}
			else
			{
				RoomDataAccess roomDataAccess = new RoomDataAccess();
				RoomData room = roomDataAccess.GetRoomData(RiyosyaKey);
				string strHonbetsu = "";
				string strKaiNo = "";
				string strRoomName = "";

				if ((room == null) || string.IsNullOrEmpty(room.Code))
				{
					remarkLabel.Text = "";
				}
				else
				{
					// 本館（建物名）
					string strBuilding = "";
					// Without a building name, the third character of Code chooses 本館 for 0 or 別館
					// for 1, and any other character leaves the building empty. The second
					// character is the floor, so a code whose second and third characters are 3
					// and 0 gives 本館3階 followed by a space.
					if (string.IsNullOrEmpty(room.BuildingName))
					{
						if (room.Code.Substring(2, 1).Equals("0"))
						{
							strBuilding = "本館";
						}
						else if (room.Code.Substring(2, 1).Equals("1"))
						{
							strBuilding = "別館";
						}
					}
					else
					{
						strBuilding = room.BuildingName;
					}

					// フロア「３階」
					string strFloor = string.Format("{0}階", room.Code.Substring(1, 1));

					// 本館　３階　
					strHonbetsu = string.Format("{0}{1} ", strBuilding, strFloor);
				}

				// 居室番号「101」
				if ((room == null) || (room.RoomName == null))
				{
					strKaiNo = "";
				}
				else
				{
					strKaiNo = room.RoomName + " ";
				}

				// ユニット名入ります
				if ((room == null) || (room.RoomName == null))
				{
					strRoomName = "";
				}
				else
				{
					// Remarks is read under the same RoomName null check used for the room number.
					strRoomName = room.Remarks;
				}

				// Joined as building and floor, room name, then remarks, and then cut to 20
				// characters.
				remarkLabel.Text = string.Format("{0}{1}{2}", strHonbetsu, strKaiNo, strRoomName);

				if (20 < remarkLabel.Text.Length)
				{
					remarkLabel.Text = remarkLabel.Text.Substring(0, 20);
				}
			}
		}

		// お薬情報一覧表示
		private void DisplayMedicineNoteDataList(List<MedicineNoteDetailData> mDataList)
		{
			// Rebuilds the grid on every call; index follows the row just added, so cells are
			// written by column name. A null list only clears the grid.
			CustomDataGridView1.Rows.Clear();

			if (mDataList != null)
			{
				var index = 0;
				foreach (var mNoteData in mDataList)
				{
					CustomDataGridView1.Rows.Add();

					// ID
					CustomDataGridView1.Rows[index].Cells[IdColumnText].Value = mNoteData.MedicineReportId;

					// 調剤年月日
					if (mNoteData.DosageDate == xConst.NULL_DATE)
					{
						CustomDataGridView1.Rows[index].Cells[DateColumnText].Value = "";
					}
					else
					{
						CustomDataGridView1.Rows[index].Cells[DateColumnText].Value = mNoteData.DosageDate.ToString("yyyy/MM/dd");
					}

					// 調剤薬局名
					CustomDataGridView1.Rows[index].Cells[DrugstoreNameColumnText].Value = mNoteData.GetDrugstoreName();

					// 医療機関名
					CustomDataGridView1.Rows[index].Cells[HospitalNameColumnText].Value = mNoteData.GetHospitalName();

					// One doctor lookup per record, keyed by MedicineReportId.
					DoctorDataAccess doctorDataAccess = new DoctorDataAccess();
					DoctorData doctor = doctorDataAccess.GetDoctorData(mNoteData.MedicineReportId);

					// 医師名
					string strDoctor = "";

					strDoctor += doctor.GetDoctorName();
					// The slash is added only when both name and department are non-empty: an
					// empty name with department 内科 gives just 内科.
					if ((doctor.MedicalCareDepartment != null) && (!doctor.MedicalCareDepartment.Equals("")))
					{
						if (!strDoctor.Equals(""))
						{
							strDoctor += "／";
						}
						strDoctor += doctor.MedicalCareDepartment;
					}

					CustomDataGridView1.Rows[index].Cells[DoctorStatusColumnText].Value = strDoctor;

					index++;
				}

				// Needed because the first call, from the selection set in InitializeControls,
				// comes before any columns exist, and the name lookups below would then find no
				// column.
				if (0 < CustomDataGridView1.Columns.Count)
				{
					// The widths are set again after LayoutAdjustment, to the same values
					// InitializeControls uses.
					CustomDataGridView1.LayoutAdjustment();

					// 幅調整
					CustomDataGridView1.Columns[DateColumnText].Width = 80;
					CustomDataGridView1.Columns[DrugstoreNameColumnText].Width = 195;
					CustomDataGridView1.Columns[HospitalNameColumnText].Width = 195;
					CustomDataGridView1.Columns[DoctorStatusColumnText].Width = 200;
					CustomDataGridView1.Columns[ButtonColumnText].Width = 50;
				}
			}
		}

		private void closeButton_Click(object sender, EventArgs e)
		{
			Close();
		}

		private void CustomDataGridView1_CellClick(object sender, DataGridViewCellEventArgs e)
		{
			// Negative indices come from header clicks and are ignored.
			if ((e.ColumnIndex < 0) || (e.RowIndex < 0)) return;

			//詳細ボタンをクリック
			if (CustomDataGridView1.Columns[e.ColumnIndex].Name.Equals(ButtonColumnText))
			{
				object data = CustomDataGridView1.Rows[e.RowIndex].Cells[IdColumnText].Value;

				if (data != null)
				{
					// The cell holds the value copied from MedicineReportId, and this cast needs a
					// boxed int; a null ID cell does nothing.
					int id = (int)data;

					MedicineNoteDetailForm medicineNoteDetailForm = new MedicineNoteDetailForm();
					medicineNoteDetailForm.ShowDialogForm(id);
				}
			}
		}

		private void comboBox1_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Keys are month integers as strings, or 0 for all; each record matches when the
			// integer from 西暦YM_Int for its DosageDate equals the key.
			int setYm = int.Parse(((cComboData)comboBox1.Items[comboBox1.SelectedIndex]).内部キー);
			if (setYm == 0) DisplayMedicineNoteDataList(DataList);
			else
			{
				var rDataList = new List<MedicineNoteDetailData>();
				foreach (MedicineNoteDetailData mNoteData in DataList)
				{
					if (fc.d日付関係.西暦YM_Int(mNoteData.DosageDate) == setYm)
					{
						rDataList.Add(mNoteData);
					}
				}
				DisplayMedicineNoteDataList(rDataList);
			}
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		/// <summary>
		/// Creates and places the controls and attaches the close, cell-click and selection
		/// handlers. The form title, the person fields' sample texts and the care icon set here are
		/// replaced later by InitializeControls and DisplayRiyosyaPanel.
		/// </summary>
		private void InitializeComponent()
		{
			DataGridViewCellStyle headerCellStyle = new DataGridViewCellStyle();
			DataGridViewCellStyle defaultCellStyle = new DataGridViewCellStyle();
			this.CustomDataGridView1 = new CustomDataGridView();
			this.closeButton = new Button();
			this.comboBox1 = new ComboBox();
			this.label1 = new Label();
			this.pictureBox1 = new PictureBox();
			this.pictureBox2 = new PictureBox();
			this.careLevelPictureBox = new PictureBox();
			this.label2 = new Label();
			this.genderLabel = new Label();
			this.ageLabel = new Label();
			this.label3 = new Label();
			this.termLabel = new Label();
			this.label4 = new Label();
			this.divisionLabel = new Label();
			this.remarkLabel = new Label();
			this.lastNameLabel = new Label();
			this.lastNameKanaLabel = new Label();
			this.firstNameLabel = new Label();
			this.firstNameKanaLabel = new Label();
			((ISupportInitialize)(this.CustomDataGridView1)).BeginInit();
			((ISupportInitialize)(this.pictureBox1)).BeginInit();
			((ISupportInitialize)(this.pictureBox2)).BeginInit();
			((ISupportInitialize)(this.careLevelPictureBox)).BeginInit();
			this.SuspendLayout();
			// 
			// CustomDataGridView1
			// 
			this.CustomDataGridView1.AllowUserToAddRows = false;
			this.CustomDataGridView1.AllowUserToResizeColumns = false;
			this.CustomDataGridView1.AllowUserToResizeRows = false;
			this.CustomDataGridView1.BackgroundColor = Color.DarkGray;
			this.CustomDataGridView1.BorderStyle = BorderStyle.None;
			headerCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
			headerCellStyle.BackColor = Color.FromArgb(180, 213, 184);
			headerCellStyle.Font = new Font("MS UI Gothic", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(128)));
			headerCellStyle.ForeColor = SystemColors.WindowText;
			headerCellStyle.SelectionBackColor = SystemColors.Highlight;
			headerCellStyle.SelectionForeColor = SystemColors.HighlightText;
			headerCellStyle.WrapMode = DataGridViewTriState.True;
			this.CustomDataGridView1.ColumnHeadersDefaultCellStyle = headerCellStyle;
			this.CustomDataGridView1.ColumnHeadersHeight = 30;
			this.CustomDataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
			defaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
			defaultCellStyle.BackColor = Color.White;
			defaultCellStyle.Font = new Font("MS UI Gothic", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(128)));
			defaultCellStyle.ForeColor = SystemColors.ControlText;
			defaultCellStyle.SelectionBackColor = Color.White;
			defaultCellStyle.SelectionForeColor = SystemColors.ControlText;
			defaultCellStyle.WrapMode = DataGridViewTriState.False;
			this.CustomDataGridView1.DefaultCellStyle = defaultCellStyle;
			this.CustomDataGridView1.EnableHeadersVisualStyles = false;
			this.CustomDataGridView1.Location = new Point(22, 117);
			this.CustomDataGridView1.MultiSelect = false;
			this.CustomDataGridView1.Name = "CustomDataGridView1";
			this.CustomDataGridView1.ReadOnly = true;
			this.CustomDataGridView1.RowHeadersVisible = false;
			this.CustomDataGridView1.RowTemplate.Height = 21;
			this.CustomDataGridView1.ScrollBars = ScrollBars.Vertical;
			this.CustomDataGridView1.Size = new Size(721, 170);
			this.CustomDataGridView1.TabIndex = 5;
			this.CustomDataGridView1.TabStop = false;
			this.CustomDataGridView1.CellClick += new DataGridViewCellEventHandler(this.CustomDataGridView1_CellClick);
			// 
			// closeButton
			// 
			this.closeButton.Location = new Point(668, 298);
			this.closeButton.Name = "closeButton";
			this.closeButton.Size = new Size(75, 23);
			this.closeButton.TabIndex = 6;
			this.closeButton.Text = "閉じる";
			this.closeButton.UseVisualStyleBackColor = true;
			this.closeButton.Click += new EventHandler(this.closeButton_Click);
			// 
			// comboBox1
			// 
			this.comboBox1.FormattingEnabled = true;
			this.comboBox1.Location = new Point(89, 81);
			this.comboBox1.Name = "comboBox1";
			this.comboBox1.Size = new Size(95, 20);
			this.comboBox1.TabIndex = 7;
			this.comboBox1.SelectedIndexChanged += new EventHandler(this.comboBox1_SelectedIndexChanged);
			// 
			// label1
			// 
			this.label1.AutoSize = true;
			this.label1.Location = new Point(31, 86);
			this.label1.Name = "label1";
			this.label1.Size = new Size(53, 12);
			this.label1.TabIndex = 8;
			this.label1.Text = "調剤年月";
			// 
			// pictureBox1
			// 
			this.pictureBox1.Image = Properties.Resources.ネームプレート_1_利用者;
			this.pictureBox1.Location = new Point(33, 12);
			this.pictureBox1.Name = "pictureBox1";
			this.pictureBox1.Size = new Size(721, 52);
			this.pictureBox1.TabIndex = 9;
			this.pictureBox1.TabStop = false;
			// 
			// pictureBox2
			// 
			this.pictureBox2.Image = Properties.Resources.名前欄_1利用者情報;
			this.pictureBox2.Location = new Point(80, 17);
			this.pictureBox2.Name = "pictureBox2";
			this.pictureBox2.Size = new Size(190, 38);
			this.pictureBox2.TabIndex = 10;
			this.pictureBox2.TabStop = false;
			// 
			// careLevelPictureBox
			// 
			this.careLevelPictureBox.Image = Properties.Resources.アイコン_1_利用者情報_要介護1;
			this.careLevelPictureBox.Location = new Point(282, 18);
			this.careLevelPictureBox.Name = "careLevelPictureBox";
			this.careLevelPictureBox.Size = new Size(68, 18);
			this.careLevelPictureBox.TabIndex = 11;
			this.careLevelPictureBox.TabStop = false;
			// 
			// label2
			// 
			this.label2.AutoSize = true;
			this.label2.BackColor = Color.Transparent;
			this.label2.Font = new Font("MS UI Gothic", 10F);
			this.label2.Location = new Point(41, 40);
			this.label2.Name = "label2";
			this.label2.Size = new Size(35, 14);
			this.label2.TabIndex = 12;
			this.label2.Text = "氏名";
			// 
			// genderLabel
			// 
			this.genderLabel.AutoSize = true;
			this.genderLabel.Location = new Point(281, 40);
			this.genderLabel.Name = "genderLabel";
			this.genderLabel.Size = new Size(29, 12);
			this.genderLabel.TabIndex = 13;
			this.genderLabel.Text = "男性";
			// 
			// ageLabel
			// 
			this.ageLabel.AutoSize = true;
			this.ageLabel.Location = new Point(316, 40);
			this.ageLabel.Name = "ageLabel";
			this.ageLabel.Size = new Size(35, 12);
			this.ageLabel.TabIndex = 14;
			this.ageLabel.Text = "100歳";
			// 
			// label3
			// 
			this.label3.AutoSize = true;
			this.label3.Location = new Point(367, 22);
			this.label3.Name = "label3";
			this.label3.Size = new Size(83, 12);
			this.label3.TabIndex = 15;
			this.label3.Text = "認定有効期間：";
			// 
			// termLabel
			// 
			this.termLabel.AutoSize = true;
			this.termLabel.ForeColor = SystemColors.ControlText;
			this.termLabel.Location = new Point(450, 22);
			this.termLabel.Name = "termLabel";
			this.termLabel.Size = new Size(209, 12);
			this.termLabel.TabIndex = 16;
			this.termLabel.Text = "平成30年04月01日～平成30年09月30日";
			// 
			// label4
			// 
			this.label4.AutoSize = true;
			this.label4.Location = new Point(367, 40);
			this.label4.Name = "label4";
			this.label4.Size = new Size(59, 12);
			this.label4.TabIndex = 17;
			this.label4.Text = "申請区分：";
			// 
			// divisionLabel
			// 
			this.divisionLabel.AutoSize = true;
			this.divisionLabel.Location = new Point(426, 40);
			this.divisionLabel.Name = "divisionLabel";
			this.divisionLabel.Size = new Size(77, 12);
			this.divisionLabel.TabIndex = 20;
			this.divisionLabel.Text = "認定済（継続）";
			// 
			// remarkLabel
			// 
			this.remarkLabel.AutoSize = true;
			this.remarkLabel.Location = new Point(519, 40);
			this.remarkLabel.Name = "remarkLabel";
			this.remarkLabel.Size = new Size(125, 12);
			this.remarkLabel.TabIndex = 21;
			this.remarkLabel.Text = "本館 101 ユニット名AAA";
			// 
			// lastNameLabel
			// 
			this.lastNameLabel.AutoSize = true;
			this.lastNameLabel.Font = new Font("MS UI Gothic", 11F);
			this.lastNameLabel.Location = new Point(89, 38);
			this.lastNameLabel.Name = "lastNameLabel";
			this.lastNameLabel.Size = new Size(82, 15);
			this.lastNameLabel.TabIndex = 23;
			this.lastNameLabel.Text = "姓姓姓姓姓";
			// 
			// lastNameKanaLabel
			// 
			this.lastNameKanaLabel.AutoSize = true;
			this.lastNameKanaLabel.Location = new Point(90, 25);
			this.lastNameKanaLabel.Name = "lastNameKanaLabel";
			this.lastNameKanaLabel.Size = new Size(80, 12);
			this.lastNameKanaLabel.TabIndex = 24;
			this.lastNameKanaLabel.Text = "ｾｲｾｲｾｲｾｲｾｲ";
			// 
			// firstNameLabel
			// 
			this.firstNameLabel.AutoSize = true;
			this.firstNameLabel.Font = new Font("MS UI Gothic", 11F);
			this.firstNameLabel.Location = new Point(177, 37);
			this.firstNameLabel.Name = "firstNameLabel";
			this.firstNameLabel.Size = new Size(82, 15);
			this.firstNameLabel.TabIndex = 25;
			this.firstNameLabel.Text = "名名名名名";
			// 
			// firstNameKanaLabel
			// 
			this.firstNameKanaLabel.AutoSize = true;
			this.firstNameKanaLabel.Location = new Point(178, 25);
			this.firstNameKanaLabel.Name = "firstNameKanaLabel";
			this.firstNameKanaLabel.Size = new Size(70, 12);
			this.firstNameKanaLabel.TabIndex = 26;
			this.firstNameKanaLabel.Text = "ﾒｲﾒｲﾒｲﾒｲﾒｲ";
			// 
			// MedicineNoteListForm
			// 
			this.AutoScaleDimensions = new SizeF(6F, 12F);
			this.AutoScaleMode = AutoScaleMode.Font;
			this.ClientSize = new Size(768, 331);
			this.Controls.Add(this.firstNameKanaLabel);
			this.Controls.Add(this.firstNameLabel);
			this.Controls.Add(this.lastNameKanaLabel);
			this.Controls.Add(this.lastNameLabel);
			this.Controls.Add(this.remarkLabel);
			this.Controls.Add(this.divisionLabel);
			this.Controls.Add(this.label4);
			this.Controls.Add(this.termLabel);
			this.Controls.Add(this.label3);
			this.Controls.Add(this.ageLabel);
			this.Controls.Add(this.genderLabel);
			this.Controls.Add(this.label2);
			this.Controls.Add(this.careLevelPictureBox);
			this.Controls.Add(this.pictureBox2);
			this.Controls.Add(this.pictureBox1);
			this.Controls.Add(this.label1);
			this.Controls.Add(this.comboBox1);
			this.Controls.Add(this.closeButton);
			this.Controls.Add(this.CustomDataGridView1);
			this.Name = "MedicineNoteListForm";
			this.Text = "EPARKお薬手帳：お薬情報一覧";
			((ISupportInitialize)(this.CustomDataGridView1)).EndInit();
			((ISupportInitialize)(this.pictureBox1)).EndInit();
			((ISupportInitialize)(this.pictureBox2)).EndInit();
			((ISupportInitialize)(this.careLevelPictureBox)).EndInit();
			this.ResumeLayout(false);
			this.PerformLayout();
		}
	}
}
