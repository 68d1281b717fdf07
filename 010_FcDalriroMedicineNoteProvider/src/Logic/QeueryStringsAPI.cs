/*
 * Selects which query-string keys StringUtils.getRequest writes into a request log line.
 */
namespace FcDalriroMedicineNoteProvider.Logic
{
    public enum QeueryStringsAPI
    {
        GetMedicineReportStatusGetAsync,
        MedicineReportListGetAsync,
        MedicineReportDetailGetAsync,
        MedicineSioriGetAsync
    }
}
