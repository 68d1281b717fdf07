/*
 * Code-behind for the claim page. When the page is reached with a list of file paths as navigation
 * extra data, such as files dropped in another window, it wraps each path in a ClaimFile and
 * appends them to the view model's ClaimFiles.
 */
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using SeltaLor.ViewModels;
using System.Windows.Navigation;
using System.Windows.Controls;

namespace SeltaLor.Views
{
    /// <summary>
    /// ClaimPage.xaml の相互作用ロジック
    /// </summary>
    public partial class ClaimPage : Shared.MainPageBase
    {
        public ClaimPage()
            : base()
        {
            InitializeComponent();
        } // end constructor

        protected override void ProcessNavigationLoadCompleted(NavigationEventArgs e)
        {
            base.ProcessNavigationLoadCompleted(e);

            // 別ウィンドウでドラッグアンドドロップされたファイルへの対応
            var files = (IList<string>)e.ExtraData;
            // A null or empty list adds nothing.
            if (files != null)
            {
                // ClaimFileで包含する
                if (files.Any())
                {
                    // Select is lazy, so the ClaimFile objects are created as AddRange enumerates
                    // them.
                    var claimFiles = files.Select(p => new ClaimFile(p));

                    var viewModel = (ClaimPageViewModel)this.DataContext;
                    viewModel.ClaimFiles.AddRange(claimFiles);
                }
            }
        }
    } // end class
} // end namespace
