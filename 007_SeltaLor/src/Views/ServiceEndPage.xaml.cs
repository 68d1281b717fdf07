using System.Windows;
using System.Windows.Controls;
using SeltaLor.Views.Shared;

namespace SeltaLor.Views
{
    /// <summary>
    /// ServiceEndPage.xaml の相互作用ロジック
    /// </summary>
    public partial class ServiceEndPage : MainPageBase
    {
        /// <summary>
        /// Adds nothing to MainPageBase beyond its XAML.
        /// </summary>
        public ServiceEndPage()
            : base()
        {
            InitializeComponent();
        } // end constructor
    } // end class
} // end namespace
