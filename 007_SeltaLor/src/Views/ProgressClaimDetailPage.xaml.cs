/*
 * Claim detail page that hands the claim id it is built with to its view model, which must already
 * be the DataContext once InitializeComponent returns.
 */
using System.Windows;
using SeltaLor.Infrastructure;
using SeltaLor.ViewModels;
using SeltaLor.Views.Shared;
using System.Windows.Controls;

namespace SeltaLor.Views
{
    /// <summary>
    /// ProgressClaimDetailPage.xaml の相互作用ロジック
    /// </summary>
    public partial class ProgressClaimDetailPage : MainPageBase
    {
        /// <summary>
        /// The protected parameterless constructor passes claim id 0.
        /// </summary>
        protected ProgressClaimDetailPage()
            : this(0) { }

        public ProgressClaimDetailPage(int claimId)
            : base()
        {
            InitializeComponent();

            var viewModel = (ProgressClaimDetailPageViewModel)this.DataContext;
            viewModel.ClaimId = claimId;
        } // end constructor
    } // end class
} // end namespace
