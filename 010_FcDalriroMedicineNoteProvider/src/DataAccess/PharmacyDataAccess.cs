/*
 * Maintains the 薬局情報 table of pharmacy shops. Reads return PharmacyData objects whose
 * NameHexadecimal holds text decoded from the hex column, while InsertPharmacyData and
 * UpdatePharmacyData write both the plain name and its hex form. Insert, update and delete each
 * record a labelled entry in ログ更新情報. After logging any exception, they return false; this includes
 * the exceptions they raise themselves for a duplicate id or a missing row. Update and delete find
 * the row by 更新キー, while insert checks uniqueness by 薬局店舗ID.
 */
using System;
using System.Collections.Generic;
using System.Text;
using FCLib;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    class PharmacyDataAccess : BaseDataAccess
    {
        private static readonly string TableName = TableNameMPrefix + "薬局情報";
        private static readonly string PrimaryKey = "更新キー";
        private static readonly string Name = "薬局店舗名";
        private static readonly string NameHexadecimal = "薬局店舗名_16進文字列";
        private static readonly string Id = "薬局店舗ID";
        private static readonly string Log = "ログ更新情報";

        /// <summary>
        /// 薬局情報一覧取得
        /// </summary>
        /// <returns>薬局情報一覧</returns>
        public List<PharmacyData> GetPharmacyDataList()
        {
            var list = new List<PharmacyData>();
            try
            {
                fc.AdoObj_Seq.GetRs_SelectAll(TableName);
                // Each pass copies the current row and then calls MoveNext; without the MoveNext
                // the loop would never reach EOF.
                while (!fc.AdoObj_Seq.EOF)
                {
                    var data = new PharmacyData();
                    data.PrimaryKey = fc.AdoObj_Seq.GetString(PrimaryKey);
                    data.Name = fc.AdoObj_Seq.GetString(Name);
                    var hex = fc.s文字関係.DecodeChar(fc.AdoObj_Seq.GetString(NameHexadecimal));
                    // The name is decoded as in the single lookup: DecodeChar, hex text to bytes,
                    // then UTF-8, which gives readable text rather than hex.
                    data.NameHexadecimal = Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(hex));
                    data.Id = StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(Id));
                    list.Add(data);
                    fc.AdoObj_Seq.MoveNext();
                }
            }
            catch (Exception ex)
            {
                // Rows added before an exception stay in the returned list, so a failure can yield
                // a partial list.
                LogUtils.putException(ex);
            }

            return list;
        }

        /// <summary>
        /// 薬局情報取得
        /// </summary>
        /// <param name="id">薬局店舗ID</param>
        /// <returns>薬局情報</returns>
        public PharmacyData GetPharmacyData(string id)
        {
            var data = new PharmacyData();
            try
            {
                // If several rows share the id, they come ordered by [レコード更新情報] descending and
                // only the first is read.
                fc.AdoObj_Seq.GetRs_SelectAll(TableName, $"[{Id}] = '{id?.Replace("'", "''")}'", "[レコード更新情報] DESC");
                if (!fc.AdoObj_Seq.EOF)
                {
                    data.PrimaryKey = fc.AdoObj_Seq.GetString(PrimaryKey);
                    data.Name = fc.AdoObj_Seq.GetString(Name);
                    var hex = fc.s文字関係.DecodeChar(fc.AdoObj_Seq.GetString(NameHexadecimal));
                    data.NameHexadecimal = Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(hex));
                    data.Id = StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(Id));
                }
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
            }

            return data;
        }

        /// <summary>
        /// 薬局情報登録
        /// </summary>
        /// <param name="id">薬局店舗ID</param>
        /// <param name="name">薬局店舗名</param>
        /// <returns>登録結果</returns>
        public bool InsertPharmacyData(int id, string name)
        {
            var ret = true;
            var adoUpd = fc.AdoObj_Upd;
            try
            {
                // The id is checked before the insert. An existing id throws, and the catch turns
                // that into a logged message and a false result; e.g. inserting 12 when 12 already
                // exists adds nothing.
                var count = adoUpd.GetRs_SelectCount(TableName, $"[{Id}] = '{id}'");
                if (0 < count)
                {
                    throw new Exception($"「{id}」は、すでに登録済みの店舗IDです。");
                }
                
                // Opening the table without a filter and calling Append prepares a new row, and
                // its log starts from an empty previous text.
                adoUpd.GetRs_Update(TableName);
                adoUpd.Append();
                adoUpd.SetString(Log, MakeLogText("<新規作成>(薬局追加画面)", ""));
                adoUpd.SetInt(Id, id);
                adoUpd.SetString(Name, name);
                adoUpd.SetString(NameHexadecimal, name.ConvertHexadecimalString());
                adoUpd.Update();
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
                ret = false;
            }

            return ret;
        }

        /// <summary>
        /// 薬局情報更新
        /// </summary>
        /// <param name="pkKey">更新キー</param>
        /// <param name="id">薬局店舗ID</param>
        /// <param name="name">薬局店舗名</param>
        /// <returns>更新結果</returns>
        public bool UpdatePharmacyData(string pkKey, int id, string name)
        {
            var ret = true;
            var adoUpd = fc.AdoObj_Upd;
            try
            {
                // The row is found by 更新キー, so the id itself may be changed here. Only the
                // existence of that key is checked before writing.
                var count = adoUpd.GetRs_SelectCount(TableName, $"[{PrimaryKey}] = '{pkKey?.Replace("'", "''")}'");
                if (0 < count)
                {
                    adoUpd.GetRs_Update(TableName, $"[{PrimaryKey}] = '{pkKey?.Replace("'", "''")}'");
                    adoUpd.SetString(Log, MakeLogText("<更新>(薬局追加画面)", adoUpd.GetString(Log)));
                    adoUpd.SetInt(Id, id);
                    adoUpd.SetString(Name, name);
                    adoUpd.SetString(NameHexadecimal, name.ConvertHexadecimalString());
                    adoUpd.Update();
                }
                else
                {
                    // A missing key goes through the same exception path, so the message reaches
                    // only the log and the caller just sees false.
                    throw new Exception("対象の薬局が見つかりませんでした。\n画面を再表示し、最新の一覧を取得してください。");
                }
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
                ret = false;
            }

            return ret;
        }

        /// <summary>
        /// 薬局情報削除
        /// </summary>
        /// <param name="pkKey">更新キー</param>
        /// <returns>削除結果</returns>
        public bool DeletePharmacyData(string pkKey)
        {
            var ret = true;
            var adoUpd = fc.AdoObj_Upd;
            try
            {
                // Here the recordset's own EOF is checked instead of running a separate count.
                adoUpd.GetRs_Update(TableName, $"[{PrimaryKey}] = '{pkKey?.Replace("'", "''")}'");
                if (!adoUpd.EOF)
                {
                    // The delete entry is written to the row's log before Delete and Update are
                    // called on that same row.
                    adoUpd.SetString(Log, MakeLogText("<削除>(薬局追加画面)", adoUpd.GetString(Log)));
                    adoUpd.Delete();
                    adoUpd.Update();
                }
                else
                {
                    throw new Exception("対象の薬局が見つかりませんでした。\n画面を再表示し、最新の一覧を取得してください。");
                }
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
                ret = false;
            }

            return ret;
        }
    }
}
