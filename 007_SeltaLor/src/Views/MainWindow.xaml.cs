using System.Windows.Navigation;

namespace SeltaLor.Views
{
    /// <summary>
    /// MainWindow.xaml の相互作用ロジック
    /// </summary>
    public partial class MainWindow : NavigationWindow
    {
        /// <summary>
        /// Pages are navigated inside this NavigationWindow, which keeps the back history the pages
        /// trim.
        /// </summary>
        public MainWindow()
        {
            InitializeComponent();
        } // end constructor
    } // end class
} // end namespace
