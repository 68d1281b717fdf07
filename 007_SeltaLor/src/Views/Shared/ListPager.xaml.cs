/*
 * Pager control with three dependency properties a host can bind: the pager state as a
 * PagerCondition, and the commands for the previous and next page. Each is registered with
 * ListPager as owner and a null default, and has no change callback, so setting a value runs no
 * code in this class.
 */
using System.Windows;
using System.Windows.Input;
using DalveRia.Json;

namespace SeltaLor.Views.Shared
{
    /// <summary>
    /// ListPager.xaml の相互作用ロジック
    /// </summary>
    public partial class ListPager
    {
        /// <summary>
        /// Plain FrameworkPropertyMetadata with no flags, so a binding to this property is one-way
        /// unless the binding sets its mode.
        /// </summary>
        public static readonly DependencyProperty PagerConditionProperty = DependencyProperty.Register(
                "PagerCondition",
                typeof(PagerCondition),
                typeof(ListPager),
                new FrameworkPropertyMetadata(null)
            );
        /// <summary>
        /// CLR wrapper only; bindings and XAML call GetValue and SetValue directly, so any logic
        /// added to this getter or setter would be bypassed.
        /// </summary>
        public PagerCondition PagerCondition
        {
            get { return (PagerCondition)GetValue(PagerConditionProperty); }
            set { SetValue(PagerConditionProperty, value); }
        } // end property

        /// <summary>
        /// Stays null until a host sets or binds a command.
        /// </summary>
        public static readonly DependencyProperty PreviousPageCommandProperty = DependencyProperty.Register(
                "PreviousPageCommand",
                typeof(ICommand),
                typeof(ListPager),
                new FrameworkPropertyMetadata(null)
            );
        public ICommand PreviousPageCommand
        {
            get { return (ICommand)GetValue(PreviousPageCommandProperty); }
            set { SetValue(PreviousPageCommandProperty, value); }
        } // end property

        /// <summary>
        /// Registered the same way as PreviousPageCommandProperty, with a null default.
        /// </summary>
        public static readonly DependencyProperty NextPageCommandProperty = DependencyProperty.Register(
                "NextPageCommand",
                typeof(ICommand),
                typeof(ListPager),
                new FrameworkPropertyMetadata(null)
            );
        public ICommand NextPageCommand
        {
            get { return (ICommand)GetValue(NextPageCommandProperty); }
            set { SetValue(NextPageCommandProperty, value); }
        } // end property

        public ListPager()
        {
            InitializeComponent();
        } // end constructor
    } // end class
} // end namespace
