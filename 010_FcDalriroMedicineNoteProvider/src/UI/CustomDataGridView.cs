/*
 * Read-only, single-select grid for a patient list that sizes its own rows and columns from its
 * control size. InitLayout fixes the look and remembers the starting width. SetMinRowsCount
 * derives a row height so that the given number of rows fills the client area under the header.
 * After every data binding, LayoutAdjustment turns off sorting and splits the width evenly over
 * the display column count. It also applies the row height to each row and widens the control by
 * one scroll bar width when the rows overflow. Settings changed after binding take effect only on
 * the next LayoutAdjustment call.
 */
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;

namespace FcDalriroMedicineNoteProvider.UI
{
    /// <summary>
    /// 患者一覧用独自DataGridView
    /// 一般的なDataGridViewにソート等の操作を無効化させている
    /// </summary>
    class CustomDataGridView : DataGridView
    {
        // 指定サイズを保持
        private int _Width;

        // 表示行数
        private int _MinRowsCount = 3;

        // 表示列数
        private int _DisplayColumnsCount = 0;

        // デフォルトの列高さ
        private int DefaultColumnHeadersHeight = 30;

        // 縦スクロールバーの幅
        private int VerticalScrollBarWidth = (new VScrollBar()).Width;

        // ベース色
        private Color BaseColor = Color.FromArgb(180, 213, 184);

        /// <summary>
        /// コンストラクタ
        /// </summary>
        public CustomDataGridView()
        {
            // Sets the row template height to 21, which stays in effect until SetMinRowsCount
            // recalculates it.
            InitializeComponent();
        }

        /// <summary>
        /// 表示しおおせる行数を設定する
        /// </summary>
        /// <param name="value"></param>
        public void SetMinRowsCount(int value)
        {
            // The value divides the client height in GetRowHeight, so it must be positive. For
            // example, a client height of 120, a header of 30 and 3 rows gives rows of 30.
            _MinRowsCount = value;

            // 行高さを設定し直す
            this.RowTemplate.Height = this.GetRowHeight();
        }

        /// <summary>
        /// 表示列数を設定する
        /// </summary>
        /// <param name="value"></param>
        public void SetDisplayColumnsCount(int value)
        {
            // Zero or negative means the real column count is used. A positive value becomes the
            // divisor for column widths even if it differs from the actual number of columns.
            _DisplayColumnsCount = value;
        }

        /// <summary>
        /// 表示列数を取得する
        /// </summary>
        /// <returns></returns>
        public int GetDisplayColumnsCount()
        {
            int result = this.Columns.Count;

            if (0 < _DisplayColumnsCount)
            {
                result = _DisplayColumnsCount;
            }

            return result;
        }

        /// <summary>
        /// 設定しているサイズを返す
        /// </summary>
        /// <returns></returns>
        public int GetDefaultWidth()
        {
            return this._Width;
        }

        /// <summary>
        /// 行の高さを取得する
        /// </summary>
        /// <returns></returns>
        public int GetRowHeight()
        {
            // Integer division drops the remainder, so the rows can leave a few pixels unused at
            // the bottom of the client area.
            return (this.ClientSize.Height - this.ColumnHeadersHeight) / this._MinRowsCount;
        }

        /// <summary>
        /// 基本的な初期化を行う
        /// </summary>
        protected override void InitLayout()
        {
            base.InitLayout();

            this.AllowUserToAddRows = false;
            this.AllowUserToResizeColumns = false;
            this.AllowUserToResizeRows = false;
            this.AutoGenerateColumns = true;
            this.BackgroundColor = Color.DarkGray;
            this.BorderStyle = BorderStyle.None;
            this.ColumnHeadersHeight = this.DefaultColumnHeadersHeight;
            this.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
            this.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
            this.ColumnHeadersDefaultCellStyle.BackColor = this.BaseColor;
            this.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
            this.DefaultCellStyle.BackColor = Color.White;
            // Selection colours match the normal cell colours, so a selected row looks the same as
            // any other row.
            this.DefaultCellStyle.SelectionBackColor = this.DefaultCellStyle.BackColor;
            this.DefaultCellStyle.SelectionForeColor = this.DefaultCellStyle.ForeColor;
            // Must be false for the header BackColor set above to be drawn instead of the system
            // visual style.
            this.EnableHeadersVisualStyles = false;
            this.MultiSelect = false;
            this.RowHeadersVisible = false;
            this.ReadOnly = true;
            this.ScrollBars = ScrollBars.Vertical;
            this.TabStop = false;

            // デフォルトサイズを保持
            this._Width = this.Width;
        }

        /// <summary>
        /// DataSouceが更新された時に発生するイベント
        /// </summary>
        /// <param name="e"></param>
        protected override void OnDataBindingComplete(DataGridViewBindingCompleteEventArgs e)
        {
            base.OnDataBindingComplete(e);
            // Runs after every bind because AutoGenerateColumns recreates the columns with default
            // sort modes and widths.
            LayoutAdjustment();
        }

        /// <summary>
        /// レイアウト調整処理
        /// </summary>
        public void LayoutAdjustment()
        {
            // カラムの幅を調整する
            foreach (DataGridViewColumn column in this.Columns)
            {
                // Each generated column is made unsortable and its sort arrow is cleared, so
                // clicking a header does nothing.
                column.SortMode = DataGridViewColumnSortMode.NotSortable;
                column.HeaderCell.SortGlyphDirection = SortOrder.None;
                // The width comes from the current Width, which may already include the scroll bar
                // width added by an earlier call. For example, a width of 600 with 4 display
                // columns gives 150 each.
                column.Width = this.Width / this.GetDisplayColumnsCount();
            }

            // 行の高さを調整する
            int rowsHeight = ColumnHeadersHeight;
            // Adds up the header height and every row height to decide whether the rows overflow
            // the control vertically.
            foreach (DataGridViewRow row in Rows)
            {
                row.Height = this.RowTemplate.Height;
                rowsHeight += row.Height;
            }

            // スクロールバーが表示された場合は幅を調整する
            if (this.Height < rowsHeight)
            {
                // Widening by the scroll bar width keeps the remembered width visible beside the
                // vertical bar. Otherwise the width goes back to the value stored in InitLayout.
                this.Width = this._Width + VerticalScrollBarWidth;
            }
            else
            {
                this.Width = this._Width;
            }
        }

        /// <summary>
        /// 初期化処理
        /// </summary>
        private void InitializeComponent()
        {
            ((ISupportInitialize)(this)).BeginInit();
            this.SuspendLayout();
            // 
            // RowTemplate
            // 
            this.RowTemplate.Height = 21;
            ((ISupportInitialize)(this)).EndInit();
        }
    }
}
