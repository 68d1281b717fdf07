/*
 * Maps an ApprovalStatus to one of three fixed labels, by a plain static call or as an extension
 * method.
 */
using System;

namespace FcDalriroMedicineNoteProvider.Logic
{
    public static class ApprovalStatusExt
    {
        public static String ObtainStatus(ApprovalStatus value)
        {
            String[] status = { "申請中", "承認済み", "却下" };
            // The enum's integer value indexes the array, so any value outside 0 to 2 throws
            // IndexOutOfRangeException.
            return status[(int)value];
        }

        /// <summary>
        /// Same lookup as ObtainStatus, callable as status.MyObtainStatus().
        /// </summary>
        public static String MyObtainStatus(this ApprovalStatus value)
        {
            String[] status = { "申請中", "承認済み", "却下" };
            return status[(int)value];
        }
    }
}
