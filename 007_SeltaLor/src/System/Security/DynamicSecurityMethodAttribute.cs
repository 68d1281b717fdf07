/*
 * Declares an internal marker attribute for methods that may be applied more than once.
 */
namespace System.Security
{
    using System;

    [AttributeUsage(AttributeTargets.Method, AllowMultiple = true, Inherited = false)]
    internal sealed class DynamicSecurityMethodAttribute : Attribute
    {
    }
}
