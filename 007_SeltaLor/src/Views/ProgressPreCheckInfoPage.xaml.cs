/*
 * Pre-check info page whose view model sits on the container element's DataContext, not the
 * page's. The id-taking constructor chains to the parameterless one, so container exists before
 * ClaimId is set.
 */
using System.Windows;
using SeltaLor.Infrastructure;
using SeltaLor.ViewModels;
using SeltaLor.Views.Shared;
using System.Windows.Controls;

namespace SeltaLor.Views
{
    /// <summary>
    /// ProgressPreCheckInfoPage.xaml の相互作用ロジック
    /// </summary>
    public partial class ProgressPreCheckInfoPage : MainPageBase
    {
        /// <summary>
        /// Reads the container's DataContext on every access.
        /// </summary>
        protected ProgressPreCheckInfoPageViewModel ViewModel
        {
            get { return (ProgressPreCheckInfoPageViewModel)this.container.DataContext; }
        } // end property

        public ProgressPreCheckInfoPage(int claimId)
            : this()
        {
            this.ViewModel.ClaimId = claimId;
        }
        public ProgressPreCheckInfoPage()
            : base()
        {
            InitializeComponent();
        } // end constructor
    } // end class
} // end namespace
