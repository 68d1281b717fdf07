namespace FcDalriroMedicineNoteProvider
{
    /// <summary>
    /// 呼出し元へ返す結果(結果コード、メッセージ、取得したトークン)
    /// </summary>
    public class EmnResult
    {
        public EmnResultCode Result { get; set; } = EmnResultCode.NG;

        public string Message { get; set; } = "";

        public string Token { get; set; } = "";
    }
}
