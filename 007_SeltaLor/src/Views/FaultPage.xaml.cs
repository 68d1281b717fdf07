using System.Windows;
using SeltaLor.Infrastructure;
using SeltaLor.ViewModels;
using SeltaLor.Views.Shared;
using System.Windows.Controls;

namespace SeltaLor.Views
{
    /// <summary>
    /// FaultPage.xaml の相互作用ロジック
    /// </summary>
    public partial class FaultPage : MainPageBase
    {
        /// <summary>
        /// All navigation and logout behaviour comes from MainPageBase. This page adds only its
        /// XAML.
        /// </summary>
        public FaultPage()
            : base()
        {
            InitializeComponent();
        } // end constructor
    } // end class
} // end namespace
