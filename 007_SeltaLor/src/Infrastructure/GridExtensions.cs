using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace SeltaLor.Infrastructure
{
	/// <summary>
	/// <see cref="Grid"/> extensions.
	/// </summary>
	internal static class GridExtensions
	{
		/// <summary>
		/// Enumerates the cell.
		/// </summary>
		/// <typeparam name="T"></typeparam>
		/// <param name="grid">The grid.</param>
		/// <param name="rowIndex">Index of the row.</param>
		/// <param name="columnIndex">Index of the column.</param>
		/// <returns>IEnumerable&lt;T&gt;.</returns>
		public static System.Collections.Generic.IEnumerable<T> EnumerateCellElements<T>(this Grid grid, int rowIndex, int columnIndex) where T : UIElement
		{
			// Only direct children are searched, and elements spanning several cells match only by
			// their starting row and column.
			return grid.Children.OfType<T>().Where(e => Grid.GetRow(e) == rowIndex && Grid.GetColumn(e) == columnIndex);
		}

		/// <summary>
		/// Adds the grid child.
		/// </summary>
		/// <param name="grid">The grid.</param>
		/// <param name="element">The element.</param>
		/// <param name="rowIndex">Index of the row.</param>
		/// <param name="columnIndex">Index of the column.</param>
		public static void AddGridChild(this Grid grid, UIElement element, int rowIndex, int columnIndex)
		{
			// Row and column are set before the element is added so it is placed in the right cell
			// as soon as it joins the grid.
			Grid.SetRow(element, rowIndex);
			Grid.SetColumn(element, columnIndex);
			grid.Children.Add(element);
		}
	}
}
