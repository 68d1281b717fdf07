/*
 * Reads and writes one medicine-guide record per combination of お薬手帳ID, RP番号, 薬品コード種別 and 薬品コード.
 * Which table is used, the plain one or its _FS twin, depends on
 * mAdo.DatabaseIsMigratedToFilestream(). GetMedicineSioriData reads the first matching row into a
 * MedicineSioriData and undoes the encodings that SetMedicineSioriData applies:
 * SpecialCharacterEncode on the text columns, a hex-string copy of the two name columns, and
 * Base64-to-bytes for the image when the _FS table is used. The second SetMedicineSioriData
 * overload copies the first entry of a MedicineSioriResponse, plus the caller's key values, into a
 * MedicineSioriData. It then hands that to the first overload, which inserts or updates inside a
 * transaction.
 */
using System;
using System.Text;
using FCLib;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Response;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    class MedicineSioriDataAccess : BaseDataAccess
    {
        /// <summary>
        /// This class uses the same column names on both tables. The exception is 画像, which is read
        /// and written as bytes in the _FS table and as a string in this one. Every method chooses
        /// between the tables with the same migration check.
        /// </summary>
        private static readonly string TableName = TableNamePrefix + "くすりのしおり情報";
        private static readonly string TableNameFs = TableNamePrefix + "くすりのしおり情報_FS";
        /// <summary>
        /// 更新キー is only read back into PrimaryKey here. Rows are matched by the four key columns
        /// below, not by this value.
        /// </summary>
        private static readonly string PrimaryKey = "更新キー";
        private static readonly string MedicineReportId = "お薬手帳ID";
        private static readonly string ReportNumber = "RP番号";
        private static readonly string MedicineType = "薬品コード種別";
        private static readonly string MedicineCode = "薬品コード";
        private static readonly string RecordBangou = "レコード番号"; 
        private static readonly string Header = "ヘッダー";
        private static readonly string ManufacturerName = "製造販売者";
        private static readonly string ManufacturerNameHexadecimal = "製造販売者_16進文字列";
        private static readonly string Name = "製品名";
        private static readonly string NameHexadecimal = "製品名_16進文字列";
        private static readonly string Image = "画像";
        private static readonly string Operation = "効能";
        private static readonly string Message = "使用上の注意";
        private static readonly string Japanese = "主成分_日本語";
        private static readonly string English = "主成分_英語";
        private static readonly string Text = "剤型テキスト";
        private static readonly string Mentioned = "シート記載";
        private static readonly string Handle = "用法・用量";
        private static readonly string Attention = "生活上の注意";
        private static readonly string Aftereffect = "副作用";
        private static readonly string Comment = "保管方法その他";
        private static readonly string Footer = "フッタ";
        private static readonly string Log = "ログ更新情報";

        /// <summary>
        /// くすりのしおり情報取得
        /// </summary>
        /// <param name="medicineReportId">お薬手帳ID</param>
        /// <param name="reportNumber">RP番号</param>
        /// <param name="medicineType">薬品コード種別</param>
        /// <param name="medicineCode">薬品コード</param>
        /// <returns>くすりのしおり情報</returns>
        public MedicineSioriData GetMedicineSioriData(int medicineReportId, int reportNumber, int medicineType, string medicineCode)
        {
            // A fresh object is returned when nothing matches or when an exception occurs, so
            // callers cannot tell a missing row from a failed read except by its unset fields.
            var data = new MedicineSioriData();
            try
            {
                var fs = mAdo.DatabaseIsMigratedToFilestream();
                var tableName = fs ? TableNameFs : TableName;
                // The four key values go straight into the WHERE text, with the numbers quoted
                // like strings. Single quotes in the medicine code are doubled so it stays inside
                // its literal, e.g. O'X becomes 'O''X'.
                fc.AdoObj_Seq.GetRs_SelectAll(tableName, 
                    $"[{MedicineReportId}] = '{medicineReportId}' AND " +
                    $"[{ReportNumber}] = '{reportNumber}' AND " +
                    $"[{MedicineType}] = '{medicineType}' AND " +
                    $"[{MedicineCode}] = '{medicineCode?.Replace("'", "''")}'");
                // Only the first matching row is read; any further rows with the same key are
                // ignored.
                if (!fc.AdoObj_Seq.EOF)
                {
                    data.PrimaryKey = fc.AdoObj_Seq.GetString(PrimaryKey);
                    data.MedicineReportId = StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(MedicineReportId));
                    data.ReportNumber = StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(ReportNumber));
                    data.MedicineType = StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(MedicineType));
                    data.MedicineCode = fc.AdoObj_Seq.GetString(MedicineCode);
                    data.RecordBangou = StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(RecordBangou));
                    // Text columns pass through SpecialCharacterDecode to undo the
                    // SpecialCharacterEncode applied on write. 製造販売者 and 製品名 are stored and read
                    // without that encoding.
                    data.Header = fc.AdoObj_Seq.GetString(Header).SpecialCharacterDecode();
                    data.ManufacturerName = fc.AdoObj_Seq.GetString(ManufacturerName);
                    // The hex column is turned back into text in three steps: DecodeChar on the
                    // stored string, conversion of the hex text to bytes, then UTF-8 decoding. As
                    // a result, ManufacturerNameHexadecimal holds readable text rather than hex.
                    var manufacturerNameHexadecimal = fc.s文字関係.DecodeChar(fc.AdoObj_Seq.GetString(ManufacturerNameHexadecimal));
                    data.ManufacturerNameHexadecimal = System.Text.Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(manufacturerNameHexadecimal));
                    data.Name = fc.AdoObj_Seq.GetString(Name);
                    var nameHexadecimal = fc.s文字関係.DecodeChar(fc.AdoObj_Seq.GetString(NameHexadecimal));
                    data.NameHexadecimal = System.Text.Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(nameHexadecimal));
                    // With the _FS table the image comes back as raw bytes and is returned as
                    // Base64, which is the form SetMedicineSioriData accepts. A null value leaves
                    // Image at its default.
                    if (fs)
                    {
                        var value = fc.AdoObj_Seq.GetBytes(Image);
                        if (value != null)
                        {
                            data.Image = Convert.ToBase64String(value);
                        }
                    }
                    else
                    {
                        data.Image = fc.AdoObj_Seq.GetString(Image);
                    }
                    data.Operation = fc.AdoObj_Seq.GetString(Operation).SpecialCharacterDecode();
                    data.Message = fc.AdoObj_Seq.GetString(Message).SpecialCharacterDecode();
                    data.Japanese = fc.AdoObj_Seq.GetString(Japanese).SpecialCharacterDecode();
                    data.English = fc.AdoObj_Seq.GetString(English).SpecialCharacterDecode();
                    data.Text = fc.AdoObj_Seq.GetString(Text).SpecialCharacterDecode();
                    data.Mentioned = fc.AdoObj_Seq.GetString(Mentioned).SpecialCharacterDecode();
                    data.Handle = fc.AdoObj_Seq.GetString(Handle).SpecialCharacterDecode();
                    data.Attention = fc.AdoObj_Seq.GetString(Attention).SpecialCharacterDecode();
                    data.Aftereffect = fc.AdoObj_Seq.GetString(Aftereffect).SpecialCharacterDecode();
                    data.Comment = fc.AdoObj_Seq.GetString(Comment).SpecialCharacterDecode();
                    data.Footer = fc.AdoObj_Seq.GetString(Footer).SpecialCharacterDecode();
                }
            }
            catch (Exception ex)
            {
                // Fields assigned before a failure stay set in the returned object; the exception
                // itself is only logged.
                LogUtils.putException(ex);
            }

            return data;
        }

        /// <summary>
        /// くすりのしおり情報登録
        /// </summary>
        /// <param name="data">くすりのしおり情報</param>
        /// <returns>登録結果</returns>
        public bool SetMedicineSioriData(MedicineSioriData data)
        {
            var ret = true;
            var adoUpd = fc.AdoObj_Upd;
            // The transaction is opened before the try so that the catch can roll back whatever
            // the try began.
            adoUpd.BeginTransaction();
            try
            {
                var tableName = mAdo.DatabaseIsMigratedToFilestream() ? TableNameFs : TableName;
                // A count on the same four-column filter decides between insert and update: a
                // count of 0 appends a new row, and any other count opens the matching row for
                // editing.
                var count = adoUpd.GetRs_SelectCount(tableName, 
                    $"[{MedicineReportId}] = '{data.MedicineReportId}' AND " +
                    $"[{ReportNumber}] = '{data.ReportNumber}' AND " +
                    $"[{MedicineType}] = '{data.MedicineType}' AND " +
                    $"[{MedicineCode}] = '{data.MedicineCode?.Replace("'", "''")}'");
                if (count == 0)
                {
                    // For a new row the log starts empty, so MakeLogText receives "" as the
                    // previous log text.
                    adoUpd.GetRs_Update(tableName); // 新規登録
                    adoUpd.Append();
                    adoUpd.SetString(Log, MakeLogText("<新規作成>(一括ダウンロード)", ""));
                }
                else
                {
                    adoUpd.GetRs_Update(tableName, // 更新   
                        $"[{MedicineReportId}] = '{data.MedicineReportId}' AND " +
                        $"[{ReportNumber}] = '{data.ReportNumber}' AND " +
                        $"[{MedicineType}] = '{data.MedicineType}' AND " +
                        $"[{MedicineCode}] = '{data.MedicineCode?.Replace("'", "''")}'");
                    // For an existing row the new log entry is built on the stored ログ更新情報 value,
                    // so earlier history is kept.
                    adoUpd.SetString(Log, MakeLogText("<更新>(一括ダウンロード)", adoUpd.GetString(Log)));
                }

                // Key columns are written on both paths. On update they are rewritten with the
                // same values that were used to find the row.
                adoUpd.SetInt(MedicineReportId, data.MedicineReportId);
                adoUpd.SetInt(ReportNumber, data.ReportNumber);
                adoUpd.SetInt(MedicineType, data.MedicineType);
                adoUpd.SetString(MedicineCode, data.MedicineCode);
                adoUpd.SetInt(RecordBangou, data.RecordBangou);
                // Header is written encoded here and decoded by GetMedicineSioriData, like the
                // other text columns.
                adoUpd.SetString(Header, data.Header.SpecialCharacterEncode());
                adoUpd.SetString(ManufacturerName, data.ManufacturerName);
                adoUpd.SetString(ManufacturerNameHexadecimal, data.ManufacturerName.ConvertHexadecimalString());
                adoUpd.SetString(Name, data.Name);
                adoUpd.SetString(NameHexadecimal, data.Name.ConvertHexadecimalString());
                // With the _FS table, an empty or null Image skips the write, so an existing row
                // keeps its stored image. A non-empty value must be valid Base64, or
                // FromBase64String throws and the transaction is rolled back.
                if (mAdo.DatabaseIsMigratedToFilestream())
                {
                    if (!String.IsNullOrEmpty(data.Image))
                    {
                        adoUpd.SetBytes(Image, Convert.FromBase64String(data.Image));
                    }
                }
                else
                {
                    adoUpd.SetString(Image, data.Image);
                }
                adoUpd.SetString(Operation, data.Operation.SpecialCharacterEncode());
                adoUpd.SetString(Message, data.Message.SpecialCharacterEncode());
                adoUpd.SetString(Japanese, data.Japanese.SpecialCharacterEncode());
                adoUpd.SetString(English, data.English.SpecialCharacterEncode());
                adoUpd.SetString(Text, data.Text.SpecialCharacterEncode());
                adoUpd.SetString(Mentioned, data.Mentioned.SpecialCharacterEncode());
                adoUpd.SetString(Handle, data.Handle.SpecialCharacterEncode());
                adoUpd.SetString(Attention, data.Attention.SpecialCharacterEncode());
                adoUpd.SetString(Aftereffect, data.Aftereffect.SpecialCharacterEncode());
                adoUpd.SetString(Comment, data.Comment.SpecialCharacterEncode());
                adoUpd.SetString(Footer, data.Footer.SpecialCharacterEncode());

                // Update comes before CommitTransaction so that the row changes fall inside the
                // transaction.
                adoUpd.Update();
                adoUpd.CommitTransaction();
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
                // On any failure the whole insert or update is rolled back and false is returned.
                adoUpd.RollbackTransaction();
                ret = false;
            }

            return ret;
        }
        /// <summary>
        /// くすりのしおり情報登録
        /// </summary>
        /// <param name="data">くすりのしおり情報</param>
        /// <returns>登録結果</returns>
        public bool SetMedicineSioriData(MedicineSioriResponse data, int? medicineReportId, int reportNumber, int medicineType, string medicineCode)
        {
            // Only Sioris[0] is used. An empty Sioris throws here, before any database work, and
            // this overload does not catch that exception.
            MedicineSioriData sioriData = new MedicineSioriData();
            sioriData.Aftereffect = data.Sioris[0].Jp.Aftereffect;
            sioriData.Attention = data.Sioris[0].Jp.Attention;
            sioriData.Comment = data.Sioris[0].Jp.Comment;
            sioriData.English = data.Sioris[0].Jp.English;
            sioriData.Footer = data.Sioris[0].Jp.Footer;
            sioriData.Handle = data.Sioris[0].Jp.Handle;
            // Some response fields map under different names: Headnote to Header, CompName to
            // ManufacturerName and MNo to RecordBangou.
            sioriData.Header = data.Sioris[0].Jp.Headnote;
            sioriData.Image = data.Sioris[0].Img.Image;
            sioriData.Japanese = data.Sioris[0].Jp.Japanese;
            sioriData.ManufacturerName = data.Sioris[0].Jp.CompName;
            sioriData.MedicineCode = medicineCode;
            // A null medicineReportId is stored as int.MinValue, which then becomes part of the
            // lookup key in SetMedicineSioriData.
            sioriData.MedicineReportId = medicineReportId ?? int.MinValue;
            sioriData.MedicineType = medicineType;
            sioriData.Mentioned = data.Sioris[0].Jp.Mentioned;
            sioriData.Message = data.Sioris[0].Jp.Message;
            sioriData.Name = data.Sioris[0].Jp.Name;
            sioriData.Operation = data.Sioris[0].Jp.Operation;
            sioriData.RecordBangou = data.Sioris[0].Jp.MNo;
            sioriData.ReportNumber = reportNumber;
            sioriData.Text = data.Sioris[0].Jp.Text;
            // The two hex name columns are not set here; the first overload derives them from
            // ManufacturerName and Name.
            return SetMedicineSioriData(sioriData);
        }
    }
}
