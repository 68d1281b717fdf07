using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using SeltaLor.Views.Shared;

namespace SeltaLor.Behaviors
{
    /// <summary>
    /// 画面のイベントを ViewModel のコマンドへつなぐ添付プロパティです:
    /// 読み込み (Loaded)、選択中の事業所の変更 (MainPageBase.SelectedOfficeChangedOnCurrent)、
    /// 選択の変更 (SelectionChanged、引数を渡す)、押下 (PreviewMouseDown)、ウィンドウを閉じる指示 (CloseWhen)。
    /// </summary>
    public static class CommandBehavior
    {
        public static readonly DependencyProperty LoadedCommandProperty = DependencyProperty.RegisterAttached(
            "LoadedCommand", typeof(ICommand), typeof(CommandBehavior), new PropertyMetadata(null, (d, e) =>
            {
                var element = (FrameworkElement)d;
                element.Loaded -= ElementLoaded;
                if (e.NewValue != null) element.Loaded += ElementLoaded;
            }));

        public static readonly DependencyProperty OfficeChangedCommandProperty = DependencyProperty.RegisterAttached(
            "OfficeChangedCommand", typeof(ICommand), typeof(CommandBehavior), new PropertyMetadata(null, (d, e) =>
            {
                var page = (MainPageBase)d;
                page.SelectedOfficeChangedOnCurrent -= PageOfficeChanged;
                if (e.NewValue != null) page.SelectedOfficeChangedOnCurrent += PageOfficeChanged;
            }));

        public static readonly DependencyProperty SelectionChangedCommandProperty = DependencyProperty.RegisterAttached(
            "SelectionChangedCommand", typeof(ICommand), typeof(CommandBehavior), new PropertyMetadata(null, (d, e) =>
            {
                var selector = (System.Windows.Controls.Primitives.Selector)d;
                selector.SelectionChanged -= SelectorSelectionChanged;
                if (e.NewValue != null) selector.SelectionChanged += SelectorSelectionChanged;
            }));

        public static readonly DependencyProperty PreviewMouseDownCommandProperty = DependencyProperty.RegisterAttached(
            "PreviewMouseDownCommand", typeof(ICommand), typeof(CommandBehavior), new PropertyMetadata(null, (d, e) =>
            {
                var element = (UIElement)d;
                element.PreviewMouseDown -= ElementPreviewMouseDown;
                if (e.NewValue != null) element.PreviewMouseDown += ElementPreviewMouseDown;
            }));

        public static readonly DependencyProperty CloseWhenProperty = DependencyProperty.RegisterAttached(
            "CloseWhen", typeof(bool), typeof(CommandBehavior), new PropertyMetadata(false, (d, e) =>
            {
                if ((bool)e.NewValue) Window.GetWindow(d)?.Close();
            }));

        public static ICommand GetLoadedCommand(DependencyObject d) { return (ICommand)d.GetValue(LoadedCommandProperty); }
        public static void SetLoadedCommand(DependencyObject d, ICommand value) { d.SetValue(LoadedCommandProperty, value); }
        public static ICommand GetOfficeChangedCommand(DependencyObject d) { return (ICommand)d.GetValue(OfficeChangedCommandProperty); }
        public static void SetOfficeChangedCommand(DependencyObject d, ICommand value) { d.SetValue(OfficeChangedCommandProperty, value); }
        public static ICommand GetSelectionChangedCommand(DependencyObject d) { return (ICommand)d.GetValue(SelectionChangedCommandProperty); }
        public static void SetSelectionChangedCommand(DependencyObject d, ICommand value) { d.SetValue(SelectionChangedCommandProperty, value); }
        public static ICommand GetPreviewMouseDownCommand(DependencyObject d) { return (ICommand)d.GetValue(PreviewMouseDownCommandProperty); }
        public static void SetPreviewMouseDownCommand(DependencyObject d, ICommand value) { d.SetValue(PreviewMouseDownCommandProperty, value); }
        public static bool GetCloseWhen(DependencyObject d) { return (bool)d.GetValue(CloseWhenProperty); }
        public static void SetCloseWhen(DependencyObject d, bool value) { d.SetValue(CloseWhenProperty, value); }

        private static void ElementLoaded(object sender, RoutedEventArgs e)
        {
            Execute(GetLoadedCommand((DependencyObject)sender), null);
        }

        private static void PageOfficeChanged(object sender, RoutedEventArgs e)
        {
            Execute(GetOfficeChangedCommand((DependencyObject)sender), null);
        }

        private static void SelectorSelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            Execute(GetSelectionChangedCommand((DependencyObject)sender), e);
        }

        private static void ElementPreviewMouseDown(object sender, MouseButtonEventArgs e)
        {
            Execute(GetPreviewMouseDownCommand((DependencyObject)sender), null);
        }

        private static void Execute(ICommand command, object parameter)
        {
            if (command != null && command.CanExecute(parameter)) command.Execute(parameter);
        }
    }
}
