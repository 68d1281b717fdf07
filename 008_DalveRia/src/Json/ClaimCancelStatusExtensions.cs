/*
 * Looks up the Caption attribute on a ClaimCancelStatus member through reflection, matching the
 * member by its ToString name. The nullable overload returns null when there is no value and
 * otherwise delegates to the other overload.
 */
using System.Linq;
using System.Reflection;

namespace DalveRia.Json
{
    public static class ClaimCancelStatusExtensions
    {
        public static string GetCaption(this ClaimCancelStatus? cancelStatus)
        {
            if(!cancelStatus.HasValue)
            {
                return null;
            }
            return GetCaption(cancelStatus.Value);
        }

        public static string GetCaption(this ClaimCancelStatus cancelStatus)
        {
            // A value that names no declared member, such as a cast integer, finds no members and
            // returns null. A member without a CaptionAttribute also returns null.
            var members = typeof(ClaimCancelStatus).GetMember(cancelStatus.ToString());
            var member = members.FirstOrDefault();
            if (member != null)
            {
                var attr = member.GetCustomAttributes<CaptionAttribute>();
                return attr.Select(a=>a.Caption).FirstOrDefault();
            }
            return null;
        }
    }
}
