/*
 * Removes every child of type T from a WPF panel, working from a snapshot of the matching
 * children.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace SeltaLor.Infrastructure
{
    internal static class PanelExtensions
    {
        public static void RemoveChildren<T>(this Panel panel) where T : UIElement
        {
            // http://stackoverflow.com/questions/4183238/difference-between-remove-and-removeall/4183321#4183321
            // foreach か RemoveAll で削除しないと InvalidOperationException が発生する。
            foreach (var child in panel.Children.OfType<T>().ToArray())
            {
                // Children of other types stay in place, in their original order.
                panel.Children.Remove(child);
            }
        }
    }
}
