using System.Windows;
using SeltaLor.ViewModels;

namespace SeltaLor.Views
{
    /// <summary>
    /// OfficeSelectionWindow.xaml の相互作用ロジック
    /// </summary>
    public partial class OfficeSelectionWindow : Window
    {
        /// <summary>
        /// The key string equals the field name. Change both together with whatever looks the
        /// window up by this key.
        /// </summary>
        public static readonly string OfficeSelectionWindowKey = "OfficeSelectionWindowKey";

        public OfficeSelectionWindow()
        {
            InitializeComponent();
        } // end constructor
    } // end class
} // end namespace
