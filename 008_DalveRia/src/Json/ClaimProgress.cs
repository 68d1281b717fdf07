using System;
using System.Drawing;
using System.Linq;
using System.Reflection;

namespace DalveRia.Json
{
    /// <summary>
    /// 請求 1 件の進み具合: 書面請求の基本ステータスコード (5C01～5C12, 9C99)、詳細コード、取消フラグから決まります。
    /// </summary>
    public class ClaimProgress
    {
        public ClaimStatus Status { get; private set; }
        public int? SubStatusCode { get; private set; }
        public bool Canceled { get; private set; }

        /// <summary>エラーで止まった (様式エラー、到達・伝送・外部エラー、送信失敗)。</summary>
        public bool IsError
        {
            get
            {
                return Status == ClaimStatus.FormatError || Status == ClaimStatus.ArrivalError
                    || Status == ClaimStatus.AcceptError || Status == ClaimStatus.ExternalError
                    || Status == ClaimStatus.SendFailure;
            }
        }

        /// <summary>送信が済んだ (送信完了以降) か、取消された。</summary>
        public bool IsCompleted
        {
            get
            {
                return !IsError && (Canceled || Status == ClaimStatus.Sent || Status == ClaimStatus.RefundAdvised
                    || Status == ClaimStatus.PaymentAdvised || Status == ClaimStatus.Completed);
            }
        }

        /// <summary>送信依頼から送信完了までの途中。</summary>
        public bool IsOngoing
        {
            get { return Status != ClaimStatus.None && !IsError && !IsCompleted; }
        }

        /// <summary>取消を要求できる: 取消されておらず、エラーでなく、返戻・支払の通知より前。</summary>
        public bool Cancelable
        {
            get { return !Canceled && Status != ClaimStatus.None && !IsError && Status <= ClaimStatus.Sent; }
        }

        /// <summary>一覧の行の背景色。</summary>
        public Color BackColor
        {
            get
            {
                if (IsError) return Color.MistyRose;
                if (IsCompleted) return Color.Honeydew;
                if (IsOngoing) return Color.LightYellow;
                return Color.White;
            }
        }

        public static ClaimProgress Parse(string kihonStatusCode, int? subStatusCode, bool torikeshiFlg)
        {
            return new ClaimProgress
            {
                Status = ToStatus(kihonStatusCode),
                SubStatusCode = subStatusCode,
                Canceled = torikeshiFlg,
            };
        }

        /// <summary>コードは ClaimStatus の CodeCaption で引きます。null や知らないコードは None です。</summary>
        private static ClaimStatus ToStatus(string code)
        {
            if (code == null) return ClaimStatus.None;
            foreach (var field in typeof(ClaimStatus).GetFields(BindingFlags.Public | BindingFlags.Static))
            {
                var attribute = field.GetCustomAttributes(typeof(CodeCaptionAttribute), false).Cast<CodeCaptionAttribute>().FirstOrDefault();
                if (attribute != null && attribute.Code == code.Trim()) return (ClaimStatus)field.GetValue(null);
            }
            return ClaimStatus.None;
        }
    }
}
