using System;
using System.Diagnostics.Contracts;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Threading.Tasks;

namespace DalveRia.Utilities
{
	/// <summary>
	/// Asynchronous utilities.
	/// </summary>
	internal class AsyncUtility
	{
		/// <summary>
		/// Throws a single inner <see cref="Exception"/> specified in <pramref name="aggregateException"/>
		/// if the <pramref name="aggregateException"/> has only a single <see cref="Exception"/>.
		/// </summary>
		/// <param name="aggregateException">An aggregated and wrapped exception thrown from <see cref="Task"/>.</param>
		internal static void ThrowSingleInnerException(AggregateException aggregateException)
		{
			if (aggregateException.InnerExceptions.Count == 1)
			{
				throw aggregateException.InnerException;
			}
		}

		/// <summary>
		/// Calls <see cref="Task.Wait()"/> of the <paramref name="task"/>
		/// and throws the single inner <see cref="Exception"/> instead of <see cref="AggregateException"/>
		/// if the <paramref name="task"/> has only a single <see cref="Exception"/>.
		/// </summary>
		/// <param name="task">A target <see cref="Task"/> to wait for complete.</param>
		internal static void WaitTask(Task task)
		{
			try
			{
				task.Wait();
			}
			catch (AggregateException aggregateException)
			{
				ThrowSingleInnerException(aggregateException);
				throw;
			}
		}

		/// <summary>
		/// Throws the single inner <see cref="Exception"/> if the <paramref name="task"/> has a single <see cref="Exception"/>.
		/// </summary>
		/// <typeparam name="T">Type of <see cref="Task{TResult}.Result"/>.</typeparam>
		/// <param name="task">The <see cref="Task{TResult}"/> to return result.</param>
		/// <returns>A result of the <paramref name="task"/>.</returns>
		internal static T GetTaskResult<T>(Task<T> task)
		{
			try
			{
				return task.Result;
			}
			catch (AggregateException aggregateException)
			{
				ThrowSingleInnerException(aggregateException);
				throw;
			}
		}
	}
}
