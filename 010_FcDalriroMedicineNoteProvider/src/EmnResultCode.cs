/*
 * Result codes with fixed integer values: OK is 0, NG is 1 and Cancel is 2.
 */
namespace FcDalriroMedicineNoteProvider
{
    public enum EmnResultCode
    {
        OK = 0,
        NG = 1,
        Cancel = 2
    }
}
