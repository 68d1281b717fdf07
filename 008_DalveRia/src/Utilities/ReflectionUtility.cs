/*
 * Turns a lambda that reads a member into that member's name: () => Total and x => x.Total both
 * give "Total".
 */
using System;
using System.Diagnostics.Contracts;
using System.Linq.Expressions;
using System.Text;

namespace DalveRia.Utilities
{
	public static class ReflectionUtility
	{
		public static string GetPropertyName<T>(Expression<Func<T>> expression)
		{
			Contract.Requires<ArgumentNullException>(expression != null);
			// The cast throws InvalidCastException when the body is not a member access, for
			// example a method call.
			return ((MemberExpression)expression.Body).Member.Name;
		}

		public static string GetPropertyName<TObject, TResult>(Expression<Func<TObject, TResult>> expression)
		{
			Contract.Requires<ArgumentNullException>(expression != null);
			return ((MemberExpression)expression.Body).Member.Name;
		}

		public static string GetPropertyName<TObject>(Expression<Func<TObject, object>> expression)
		{
			Contract.Requires<ArgumentNullException>(expression != null);
			Expression body = expression.Body;
			// A value-type member such as int Count is boxed to object, so x => x.Count arrives as
			// Convert(x.Count). The Convert node is stripped, and any other unary node is
			// rejected.
			var unaryExpression = body as UnaryExpression;
			if (unaryExpression != null)
			{
				if (unaryExpression.NodeType != ExpressionType.Convert)
				{
					throw new ArgumentException("Invalid property expression.", "expression");
				}
				body = unaryExpression.Operand;
			}
			return ((MemberExpression)body).Member.Name;
		}
	}
}
