using System.Windows;
using SeltaLor.Infrastructure;
using SeltaLor.ViewModels;
using SeltaLor.Views.Shared;
using System.Windows.Controls;

namespace SeltaLor.Views
{
    /// <summary>
    /// NoticePage.xaml の相互作用ロジック
    /// </summary>
    public partial class NoticePage : MainPageBase
    {
        /// <summary>
        /// Adds nothing to MainPageBase beyond its XAML.
        /// </summary>
        public NoticePage()
            : base()
        {
            InitializeComponent();
        } // end constructor
    } // end class
} // end namespace
