using System.Windows;
using SeltaLor.ViewModels;

namespace SeltaLor.Views
{
    /// <summary>
    /// ClaimReminderWindow.xaml の相互作用ロジック
    /// </summary>
    public partial class ClaimReminderWindow : Window
    {
        public ClaimReminderWindow(ClaimReminderWindowViewModel viewModel)
        {
            InitializeComponent();

            // Set after InitializeComponent, so the caller's view model replaces any DataContext
            // the XAML assigns.
            this.DataContext = viewModel;
        } // end constructor
    } // end class
} // end namespace
