using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Media;
using System.Windows.Threading;

namespace SeltaLor.Infrastructure
{
	/// <summary>
	/// <see cref="DependencyObject"/> extensions.
	/// </summary>
	internal static class DependencyObjectExtensions
	{
		/// <summary>
		/// Enumerates the descendants.
		/// </summary>
		/// <param name="depObj">The dep object.</param>
		/// <returns>IEnumerable&lt;T&gt;.</returns>
		public static IEnumerable<T> EnumerateDescendants<T>(this DependencyObject depObj) where T : DependencyObject
		{
			if (depObj != null)
			{
				for (int i = 0; i < VisualTreeHelper.GetChildrenCount(depObj); i++)
				{
					var child = VisualTreeHelper.GetChild(depObj, i);
					// Children are returned in depth-first pre-order: a matching element comes
					// before its own descendants.
					if (child is T)
					{
						yield return (T)child;
					}

					// The search descends through every child, even ones that do not match T, so
					// deep matches are still found.
					foreach (var childItem in EnumerateDescendants<T>(child))
					{
						yield return childItem;
					}
				}
			}
		}

		/// <summary>
		/// Refreshes the visual.
		/// </summary>
		/// <param name="depObj">The dependency object.</param>
		public static void Refresh(this DependencyObject depObj)
		{
			// Invoking an empty action at Render priority blocks until pending work at Render
			// priority or higher is done, which lets layout and rendering catch up.
			Action action = () => { };
			depObj.Dispatcher.Invoke(DispatcherPriority.Render, action);
		}
	}
}
