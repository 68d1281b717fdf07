/*
 * Login page that never offers logout and clears the navigation history when it loads, so Back
 * cannot reach a page visited before login.
 */
using System.Windows;
using SeltaLor.Infrastructure;
using SeltaLor.ViewModels;
using SeltaLor.Views.Shared;
using System.Windows.Navigation;

namespace SeltaLor.Views
{
    /// <summary>
    /// LoginPage.xaml の相互作用ロジック
    /// </summary>
    public partial class LoginPage : MainPageBase
    {
        /// <summary>
        /// MainMenu reads this after each navigation to prepare the menu; the login page always
        /// returns false.
        /// </summary>
        public override bool CanLogout
        {
            get { return false; }
        }
        public LoginPage()
            : base()
        {
            InitializeComponent();
        } // end constructor
        protected override void PageLoaded(object sender, RoutedEventArgs routedEventArgs)
        {
            base.PageLoaded(sender, routedEventArgs);

            // 履歴破棄
            NavigationHelper.RemoveAllBackEntries();
        } // end method

        /// <summary>
        /// After the base handling, removes a back entry through NavigationHelper as the page is
        /// navigated away from.
        /// </summary>
        protected override void ProcessNavigatedFrom(NavigationEventArgs e)
        {
            base.ProcessNavigatedFrom(e);

            NavigationHelper.RemoveBackEntry();
        }
    } // end class
} // end namespace
