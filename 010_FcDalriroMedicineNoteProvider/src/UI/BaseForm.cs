/*
 * A base modal dialog that fixes window and painting options in its constructor and returns a
 * result object once shown. Subclasses fill the protected result while the dialog is open, and
 * ShowDialogForm hands back that same object after it closes.
 */
using System.Drawing;
using System.Windows.Forms;

namespace FcDalriroMedicineNoteProvider.UI
{
    /// <summary>
    /// 原則こちら
    /// </summary>
    public class BaseForm : Form
    {
        /// <summary>
        /// ベース色
        /// </summary>
        protected Color BaseColor = Color.FromArgb(180, 213, 184);

        /// <summary>
        /// 必須背景色
        /// </summary>
        protected Color RequiredFieldColor = Color.Honeydew;

        /// <summary>
        /// 必須色
        /// </summary>
        protected Color RequiredLabelColor = Color.Blue;

        /// <summary>
        /// 結果クラス
        /// </summary>
        protected EmnResult result;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        public BaseForm()
        {
            // These three flags route all painting through WM_PAINT into an off-screen buffer,
            // which reduces flicker.
            SetStyle(ControlStyles.OptimizedDoubleBuffer, true);
            SetStyle(ControlStyles.UserPaint, true);
            SetStyle(ControlStyles.AllPaintingInWmPaint, true);
            // With no control box the title bar has no close button, so derived forms must close
            // themselves.
            this.ControlBox = false;
            this.ShowIcon = false;
            this.ShowInTaskbar = true;
            this.SizeGripStyle = SizeGripStyle.Hide;
            this.StartPosition = FormStartPosition.CenterParent;
            this.TopMost = true;
            this.WindowState = FormWindowState.Normal;
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            // Created here so ShowDialogForm returns a non-null result even if a subclass never
            // assigns one.
            result = new EmnResult();
        }

        /// <summary>
        /// 呼出し用メソッド
        /// </summary>
        /// <returns></returns>
        public EmnResult ShowDialogForm()
        {
            // Blocks until the form closes.
            ShowDialog();
            return result;
        }

    }
}
