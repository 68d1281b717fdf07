using System;
using System.Threading.Tasks;
using FcDalriroMedicineNoteProvider.DataAccess;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Response;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.Logic
{
    /// <summary>
    /// お薬手帳連携の処理: 自社のログイン情報でトークンを取り、EmnApiClient で API を呼び、
    /// 結果をデータベースへ保存して EmnResult で返す。
    /// </summary>
    internal static class EmnLogic
    {
        private const string LoginErrMsg = "お薬手帳サービスにログインできませんでした。";
        private const string NoUserErrMsg = "お薬手帳のユーザーとして登録されていません。";

        /// <summary>
        /// M_登録情報_自社 のメールアドレス・パスワード・クライアントコードでトークンを取得する(取れなければ null)
        /// </summary>
        private static async Task<string> GetToken()
        {
            LoginData login = new LoginDataAccess().GetLoginData();
            TokenResponse token = await EmnApiClient.GetTokenPostAsync(login.Email ?? "", login.Password ?? "", login.ClientCode ?? "");
            if (token == null || string.IsNullOrEmpty(token.AccessToken))
            {
                LogUtils.putError(LoginErrMsg + (token == null ? "" : token.ErrorMessage));
                return null;
            }
            return token.AccessToken;
        }

        private static EmnResult NG(string message)
        {
            return new EmnResult { Result = EmnResultCode.NG, Message = message ?? "" };
        }

        private static EmnResult Failed(Exception ex)
        {
            LogUtils.putException(ex);
            return NG(ex.Message);
        }

        private static bool IsError(ApiResponse response)
        {
            return response == null || !string.IsNullOrEmpty(response.ErrorMessage) || !string.IsNullOrEmpty(response.ErrorCode);
        }

        /// <summary>
        /// 利用者を家族メンバーとして登録し、払い出されたユーザーIDと会員IDを保存する
        /// </summary>
        public static async Task<EmnResult> AddUser(string riyosyaKey)
        {
            try
            {
                string token = await GetToken();
                if (token == null) return NG(LoginErrMsg);

                RiyosyaData riyosya = new RiyosyaDataAccess().GetRiyosyaData(riyosyaKey);
                AddUserResponse response = await EmnApiClient.AddUserPostAsync(token, riyosya);
                if (IsError(response) || string.IsNullOrEmpty(response.UserId)) return NG(response?.ErrorMessage);

                if (!new UserDataAccess().UpdateUserData(riyosyaKey, response.UserId, response.MemberId))
                    return NG("ユーザー情報を保存できませんでした。");
                return new EmnResult { Result = EmnResultCode.OK, Message = "OK", Token = token };
            }
            catch (Exception ex)
            {
                return Failed(ex);
            }
        }

        /// <summary>
        /// 利用者の家族メンバー登録を削除し、保存していたユーザー情報も削除する
        /// </summary>
        public static async Task<EmnResult> DeleteUser(string riyosyaKey)
        {
            try
            {
                UserData user = new UserDataAccess().GetUserData(riyosyaKey);
                if (string.IsNullOrEmpty(user.PrimaryKey)) return NG(NoUserErrMsg);

                string token = await GetToken();
                if (token == null) return NG(LoginErrMsg);

                DeleteUserResponse response = await EmnApiClient.DeleteUserPostAsync(token, user.UserId.ToString());
                if (IsError(response)) return NG(response?.ErrorMessage);

                if (!new UserDataAccess().DeleteUserData(riyosyaKey))
                    return NG("ユーザー情報を削除できませんでした。");
                return new EmnResult { Result = EmnResultCode.OK, Message = "OK", Token = token };
            }
            catch (Exception ex)
            {
                return Failed(ex);
            }
        }

        /// <summary>
        /// 1利用者の、dosageYear の年のお薬手帳をダウンロードして保存する
        /// </summary>
        public static async Task<EmnResult> GetMedicineReport(string riyosyaKey, DateTime dosageYear)
        {
            try
            {
                UserData user = new UserDataAccess().GetUserData(riyosyaKey);
                if (string.IsNullOrEmpty(user.PrimaryKey)) return NG(NoUserErrMsg);

                string token = await GetToken();
                if (token == null) return NG(LoginErrMsg);

                int count = await DownloadMedicineReports(token, user.UserId, dosageYear);
                return new EmnResult { Result = EmnResultCode.OK, Message = string.Format("（{0}件）", count), Token = token };
            }
            catch (Exception ex)
            {
                return Failed(ex);
            }
        }

        /// <summary>
        /// 登録済みの全ユーザーの、dosageYear の年のお薬手帳をダウンロードして保存する
        /// </summary>
        public static async Task<EmnResult> GetMedicineReports(DateTime dosageYear)
        {
            try
            {
                string token = await GetToken();
                if (token == null) return NG(LoginErrMsg);

                int total = 0;
                foreach (string userId in new UserDataAccess().GetUserIdList())
                {
                    total += await DownloadMedicineReports(token, StringUtils.ConvertInt(userId), dosageYear);
                }
                return new EmnResult { Result = EmnResultCode.OK, Message = string.Format("（{0}件）", total), Token = token };
            }
            catch (Exception ex)
            {
                return Failed(ex);
            }
        }

        /// <summary>
        /// 一覧 API で年のお薬手帳を引き、1件ずつ明細(処方医師・処方箋・薬剤・くすりのしおり)を取得して保存する。
        /// 保存した件数を返し、API のエラーや保存の失敗はその旨の例外にする
        /// </summary>
        private static async Task<int> DownloadMedicineReports(string token, int userId, DateTime dosageYear)
        {
            MedicineReportListResponse list = await EmnApiClient.MedicineReportListGetAsync(token, userId.ToString(), dosageYear.ToString("yyyy"));
            if (IsError(list)) throw new Exception(list?.ErrorMessage);

            int count = 0;
            foreach (MedicineReportSummary summary in list.MedicineReports)
            {
                MedicineReportDetailResponse detail = await EmnApiClient.MedicineReportDetailGetAsync(token, summary.MedicineReportId);
                if (IsError(detail)) throw new Exception(detail?.ErrorMessage);

                if (!new MedicineNoteDetailDataAccess().SetMedicineNoteDetailData(detail))
                    throw new Exception("お薬手帳を保存できませんでした。");

                foreach (FormulaRecord record in detail.FormulaRecords)
                {
                    new DoctorDataAccess().SetDoctorData(record, detail.MedicineReportId, record.RpNo);
                    if (record.Prescription != null)
                        new PrescriptionDataAccess().SetPrescriptionData(record.Prescription, detail.MedicineReportId, record.RpNo);

                    foreach (Medicine medicine in record.Medicines)
                    {
                        new MedicineDataAccess().SetMedicineData(medicine, detail.MedicineReportId, record.RpNo);
                        if (medicine.HasInformation != 1) continue;

                        MedicineSioriResponse siori = await EmnApiClient.MedicineSioriGetAsync(token, detail.MedicineReportId.ToString(),
                            record.RpNo.ToString(), medicine.MedicineType.ToString(), medicine.MedicineCode);
                        if (!IsError(siori) && 0 < siori.Sioris.Count)
                            new MedicineSioriDataAccess().SetMedicineSioriData(siori, detail.MedicineReportId, record.RpNo, medicine.MedicineType, medicine.MedicineCode);
                    }
                }
                count++;
            }
            return count;
        }

        /// <summary>
        /// 利用者の取込依頼(かかりつけ薬局)の一覧。取得できなければ null
        /// </summary>
        public static async Task<MedicineReportStatusResponse> GetMedicineReportStatusList(string riyosyaKey)
        {
            try
            {
                UserData user = new UserDataAccess().GetUserData(riyosyaKey);
                if (string.IsNullOrEmpty(user.PrimaryKey))
                {
                    LogUtils.putError(NoUserErrMsg + riyosyaKey);
                    return null;
                }

                string token = await GetToken();
                if (token == null) return null;

                MedicineReportStatusResponse response = await EmnApiClient.GetMedicineReportStatusGetAsync(token, user.UserId.ToString());
                if (IsError(response))
                {
                    LogUtils.putError("かかりつけ薬局一覧の取得に失敗しました。" + response?.ErrorMessage);
                    return null;
                }
                return response;
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
                return null;
            }
        }

        /// <summary>
        /// マイ薬局を登録する
        /// </summary>
        public static async Task<EmnResult> AddMyDrugStore(string userId, string shopId)
        {
            try
            {
                string token = await GetToken();
                if (token == null) return NG(LoginErrMsg);

                AddMyDrugStoreResponse response = await EmnApiClient.AddMyDrugStorePostAsync(token, userId, shopId);
                if (IsError(response)) return NG(response?.ErrorMessage);
                return new EmnResult { Result = EmnResultCode.OK, Message = "OK", Token = token };
            }
            catch (Exception ex)
            {
                return Failed(ex);
            }
        }

        /// <summary>
        /// マイ薬局を解除する
        /// </summary>
        public static async Task<EmnResult> RemoveMyDrugStore(string userId, string shopId)
        {
            try
            {
                string token = await GetToken();
                if (token == null) return NG(LoginErrMsg);

                RemoveMyDrugStoreResponse response = await EmnApiClient.RemoveMyDrugStorePostAsync(token, userId, shopId);
                if (IsError(response)) return NG(response?.ErrorMessage);
                return new EmnResult { Result = EmnResultCode.OK, Message = "OK", Token = token };
            }
            catch (Exception ex)
            {
                return Failed(ex);
            }
        }

        /// <summary>
        /// 薬局へお薬手帳の取込(利用)を申請する
        /// </summary>
        public static async Task<EmnResult> ApplyMedicineReport(string userId, string shopId, string patientNumber)
        {
            try
            {
                string token = await GetToken();
                if (token == null) return NG(LoginErrMsg);

                ApplyMedicineReportResponse response = await EmnApiClient.ApplyMedicineReportPostAsync(token, userId, shopId, patientNumber);
                if (IsError(response)) return NG(response?.ErrorMessage);
                return new EmnResult { Result = EmnResultCode.OK, Message = "OK", Token = token };
            }
            catch (Exception ex)
            {
                return Failed(ex);
            }
        }

        /// <summary>
        /// 取込(利用)申請を取り消す
        /// </summary>
        public static async Task<EmnResult> DeleteMedicineReport(string applicationId)
        {
            try
            {
                string token = await GetToken();
                if (token == null) return NG(LoginErrMsg);

                DeleteMedicineReport response = await EmnApiClient.DeleteMedicineReportPostAsync(token, applicationId);
                if (IsError(response)) return NG(response?.ErrorMessage);
                return new EmnResult { Result = EmnResultCode.OK, Message = "OK", Token = token };
            }
            catch (Exception ex)
            {
                return Failed(ex);
            }
        }
    }
}
