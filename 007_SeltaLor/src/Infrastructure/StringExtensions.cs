/*
 * Null-tolerant helpers that return up to length characters from the start or end of a string.
 */
namespace SeltaLor.Infrastructure
{
    internal static class StringExtensions
    {
        public static string Left(this string s, int length)
        {
            if (s == null) return null;
            return length > s.Length ? s : s.Substring(0, length);
        }

        public static string Right(this string s, int length)
        {
            if (s == null) return null;
            // For "abcdef" and 2, Substring(4) gives "ef".
            return length > s.Length ? s : s.Substring(s.Length - length);
        }
    }
}
