/*
 * Builds user-facing Japanese message strings whose format text sits in a MessageFormat attribute
 * on each public message method. A call such as Action.Completed("X") passes its arguments to
 * GetText, which looks one stack frame up for the calling method, reads that method's attribute
 * and fills the placeholders, giving "Xが完了しました。". The GetFormat overloads reach the same attribute
 * without a stack walk: they take a lambda whose body calls a message method, pull its MethodInfo
 * from the expression tree and return the raw format with placeholders intact.
 */
using System;
using System.Diagnostics;
using System.Linq.Expressions;
using System.Reflection;
using System.Runtime.CompilerServices;

namespace SeltaLor.Infrastructure
{
    internal static class Messages
    {
        /// <summary>
        /// NoInlining here and on every message method keeps each one as its own stack frame; if a
        /// message method were inlined into its caller, frame 1 would be a method without the
        /// attribute and the lookup would give null.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private static string GetText(params object[] args)
        {
            // Frame 0 is GetText itself, so frame 1 is the message method that called it.
            var method = new StackFrame(1).GetMethod();
            var attribute = (MessageFormatAttribute)Attribute.GetCustomAttribute(method, typeof(MessageFormatAttribute), false);
            // Arguments fill placeholders by position, so Cannot("A", "B") gives "AできないBです。".
            return string.Format(attribute.Format, args);
        }

        /// <summary>
        /// The lambda is only inspected, never compiled or run; GetFormat(s =&gt;
        /// Messages.Validation.Invalid(s)) returns "{0}が正しくありません。".
        /// </summary>
        public static string GetFormat(Expression<Func<string, string>> getTextExpression)
        {
            var methodInfo = GetMethodInfo(getTextExpression);
            return GetFormat(methodInfo);
        }

        /// <summary>
        /// Extra generic parameters let the lambda pass more arguments, as in (a, b) =&gt;
        /// Messages.Validation.Cannot(a, b) with TParam1 inferred as string.
        /// </summary>
        public static string GetFormat<TParam1>(Expression<Func<string, TParam1, string>> getTextExpression)
        {
            var methodInfo = GetMethodInfo(getTextExpression);
            return GetFormat(methodInfo);
        }

        public static string GetFormat<TParam1, TParam2>(Expression<Func<string, TParam1, TParam2, string>> getTextExpression)
        {
            var methodInfo = GetMethodInfo(getTextExpression);
            return GetFormat(methodInfo);
        }

        private static string GetFormat(MethodInfo methodInfo)
        {
            // GetCustomAttribute returns null when the method has no MessageFormat attribute.
            var attribute = methodInfo.GetCustomAttribute<MessageFormatAttribute>();
            return attribute.Format;
        }

        private static MethodInfo GetMethodInfo(LambdaExpression expression)
        {
            // Only a body that is a bare method call is accepted; a constant, a property access or
            // any other body is rejected below.
            var me = expression.Body as MethodCallExpression;
            if (me == null)
            {
                throw new ArgumentException("Expression が不正です。Expression にはメソッド呼び出しのみを含めてください。");
            }

            return me.Method;
        }

        /// <summary>
        /// アクション
        /// </summary>
        public static class Action
        {
            [MessageFormat("{0}してよろしいですか？")]
            [MethodImpl(MethodImplOptions.NoInlining)]
            public static string Confirm(string target)
            {
                return GetText(target);
            }

            [MessageFormat("再試行しますか？")]
            [MethodImpl(MethodImplOptions.NoInlining)]
            public static string ConfirmRetry()
            {
                return GetText();
            }

            [MessageFormat("{0}が完了しました。")]
            [MethodImpl(MethodImplOptions.NoInlining)]
            public static string Completed(string target)
            {
                return GetText(target);
            }

            [MessageFormat("{0}できませんでした。")]
            [MethodImpl(MethodImplOptions.NoInlining)]
            public static string CouldNot(string target)
            {
                return GetText(target);
            }
        }

        /// <summary>
        /// バリデーションエラー
        /// </summary>
        public static class Validation
        {
            [MessageFormat("{0}が正しくありません。")]
            [MethodImpl(MethodImplOptions.NoInlining)]
            public static string Invalid(string target)
            {
                return GetText(target);
            }

            [MessageFormat("{0}が指定されていません。")]
            [MethodImpl(MethodImplOptions.NoInlining)]
            public static string Required(string target)
            {
                return GetText(target);
            }

            [MessageFormat("{0}がありません。")]
            [MethodImpl(MethodImplOptions.NoInlining)]
            public static string NotExists(string target)
            {
                return GetText(target);
            }

            [MessageFormat("{0}が1件もありません。")]
            [MethodImpl(MethodImplOptions.NoInlining)]
            public static string NotAny(string target)
            {
                return GetText(target);
            }

            [MessageFormat("変更されていません。")]
            [MethodImpl(MethodImplOptions.NoInlining)]
            public static string NotModified()
            {
                return GetText();
            }

            [MessageFormat("『{0}』はすでに選択されています。")]
            [MethodImpl(MethodImplOptions.NoInlining)]
            public static string AlreadySelected(string target)
            {
                return GetText(target);
            }

            [MessageFormat("{0}できない{1}です。")]
            [MethodImpl(MethodImplOptions.NoInlining)]
            public static string Cannot(string action, string target)
            {
                return GetText(action, target);
            }
        }
    }
}
