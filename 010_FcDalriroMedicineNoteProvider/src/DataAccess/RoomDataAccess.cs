/*
 * Finds the room a user currently occupies, using two queries. The first picks a confirmed
 * reservation (予約確定フラグ = '1') whose 開始日 to 終了日 range includes today, inclusive at both ends. The
 * room code from its first row is then looked up in M_登録情報_部屋, and the room's columns are copied
 * into a RoomData. An empty RoomData is returned when either step finds nothing or an exception is
 * logged.
 */
using System;
using FCLib;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    class RoomDataAccess
    {
        private static readonly string ReservationTableName = "T_施設利用管理_部屋予約";
        private static readonly string RoomTableName = "M_登録情報_部屋";
        private static readonly string PrimaryKey = "更新キー";
        private static readonly string FkRiyosya = "FK_利用者";
        private static readonly string FkKey = "FK_部屋コード";
        private static readonly string StartDate = "開始日";
        private static readonly string EndDate = "終了日";
        private static readonly string Flag = "予約確定フラグ";
        private static readonly string Code = "コード";
        private static readonly string BuildingName = "棟名";
        private static readonly string RoomName = "部屋名称";
        private static readonly string Remarks = "備考";

        /// <summary>
        /// 部屋情報取得
        /// </summary>
        /// <param name="fkRisyosya">FK_利用者</param>
        /// <returns>部屋情報</returns>
        public RoomData GetRoomData(string fkRisyosya)
        {
            var data = new RoomData();
            try
            {
                // Today's date, formatted as yyyy-MM-dd, is compared with both bounds. Because the
                // end bound uses <=, a reservation that ends today still matches.
                fc.AdoObj_Seq.GetRs_SelectAll(ReservationTableName, 
                    $"[{FkRiyosya}] = '{fkRisyosya?.Replace("'", "''")}' AND " +
                    $"[{StartDate}] <= '{fc.d日付関係.当日().ToString("yyyy-MM-dd")}' AND '{fc.d日付関係.当日().ToString("yyyy-MM-dd")}' <= [{EndDate}] AND " +
                    $"[{Flag}] = '1'");
                string fkKey = "";
                if (!fc.AdoObj_Seq.EOF)
                {
                    fkKey = fc.AdoObj_Seq.GetString(FkKey);
                    // Everything from the first dot on is dropped from the room code before it is
                    // matched against コード, e.g. 101.0 becomes 101.
                    if (0 <= fkKey.IndexOf("."))
                        fkKey = fkKey.Substring(0, fkKey.IndexOf("."));
                }
                // With no current reservation, or an empty code, the room query is skipped and the
                // empty RoomData is returned.
                if (!string.IsNullOrEmpty(fkKey))
                {
                    fc.AdoObj_Seq.GetRs_SelectAll(RoomTableName, $"[{Code}] = '{fkKey.Replace("'", "''")}'");
                    if (!fc.AdoObj_Seq.EOF)
                    {
                        data.PrimaryKey = fc.AdoObj_Seq.GetString(PrimaryKey);
                        data.Code = fc.AdoObj_Seq.GetString(Code);
                        data.BuildingName = fc.AdoObj_Seq.GetString(BuildingName);
                        data.RoomName = fc.AdoObj_Seq.GetString(RoomName);
                        data.Remarks = fc.AdoObj_Seq.GetString(Remarks);
                    }
                }
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
            }

            return data;
        }
    }
}
