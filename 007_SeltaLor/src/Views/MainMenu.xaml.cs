/*
 * Menu control that follows the app's navigation. On each navigation it passes the new URI to the
 * view model's NavigatedCommand when one is set. It then has the view model prepare the menu from
 * the current page's CanLogout. The view model is the DataContext of mainPanel, not of the control
 * itself.
 */
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using SeltaLor.Infrastructure;
using SeltaLor.ViewModels;
using SeltaLor.Views.Shared;
using System.Windows.Navigation;
using System;

namespace SeltaLor.Views
{
    /// <summary>
    /// MainMenu.xaml の相互作用ロジック
    /// </summary>
    public partial class MainMenu : UserControl
    {
        public MainMenuViewModel ViewModel
        {
            get { return (MainMenuViewModel)this.mainPanel.DataContext; }
        } // end method


        public MainMenu()
        {
            InitializeComponent();

            // Hooks the static Navigated event only at run time, so the designer does not
            // subscribe. The handler is never removed, which is why a single menu per navigation
            // host is assumed.
            if (DesignerProperties.GetIsInDesignMode(this) == false)
            {
                // 常に一つのナビゲーションハンドラ/ウィンドウであると仮定する
                NavigationHelper.Navigated += ProcessNavigated;
            }
        } // end constructor

        private void ProcessNavigated(object sender, NavigationEventArgs e)
        {
            // 画面遷移したことをViewModelに通知
            if (this.ViewModel.NavigatedCommand != null)
            {
                this.ViewModel.NavigatedCommand.Execute(e.Uri);
            }

            // 表示中のページに合わせてメニューを準備する
            var page = NavigationHelper.GetCurrentPage() as MainPageBase;
            // Pages not derived from MainPageBase leave the menu as it was.
            if (page != null)
            {
                this.ViewModel.PrepareForPage(page.CanLogout);
            }
        } // end method
    } // end class
} // end namespace
