using System.Windows;
using SeltaLor.Infrastructure;
using SeltaLor.ViewModels;
using SeltaLor.Views.Shared;
using System.Windows.Controls;

namespace SeltaLor.Views
{
    /// <summary>
    /// ProgressPage.xaml の相互作用ロジック
    /// </summary>
    public partial class ProgressPage : MainPageBase
    {
        /// <summary>
        /// Adds nothing to MainPageBase beyond its XAML.
        /// </summary>
        public ProgressPage()
            : base()
        {
            InitializeComponent();
        } // end constructor
    } // end class
} // end namespace
