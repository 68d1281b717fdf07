namespace FcDalriroMedicineNoteProvider.Logic
{
    public enum ApprovalStatus
    {
        /// <summary>
        /// 申請中
        /// </summary>
        Applying,

        /// <summary>
        /// 承認済
        /// </summary>
        Approved,

        /// <summary>
        /// 却下
        /// </summary>
        Dismissa
    }
}
