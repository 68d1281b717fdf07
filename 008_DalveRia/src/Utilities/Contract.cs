// Stands in for the Code Contracts rewriter (ccrewrite), which no SDK here has: without it the
// framework's Contract.Requires<TException> throws on every call under Mono. This local class of the
// same name wins inside this assembly, and each precondition is checked and thrown as the rewriter
// would have woven it: Requires<TException> throws TException, Requires throws ArgumentException.
namespace System.Diagnostics.Contracts
{
    internal static class Contract
    {
        public static void Requires(bool condition)
        {
            Requires(condition, null);
        }

        public static void Requires(bool condition, string userMessage)
        {
            if (!condition) throw new ArgumentException(FailureMessage(userMessage));
        }

        public static void Requires<TException>(bool condition) where TException : Exception
        {
            Requires<TException>(condition, null);
        }

        public static void Requires<TException>(bool condition, string userMessage) where TException : Exception
        {
            if (condition) return;
            var message = FailureMessage(userMessage);
            // ArgumentNullException(string) and its kin take a parameter name, so the message goes
            // through their (string, string) or (string, Exception) form.
            if (typeof(TException) == typeof(ArgumentNullException)) throw new ArgumentNullException(null, message);
            if (typeof(TException) == typeof(ArgumentOutOfRangeException)) throw new ArgumentOutOfRangeException(null, message);
            throw (TException)Activator.CreateInstance(typeof(TException), message);
        }

        private static string FailureMessage(string userMessage)
        {
            return string.IsNullOrEmpty(userMessage) ? "Precondition failed." : "Precondition failed: " + userMessage;
        }
    }
}
