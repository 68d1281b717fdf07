namespace FcDalriroMedicineNoteProvider.Properties {
    /// <summary>
    ///   指定型のローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラス。
    /// </summary>
    // このクラスは ResGen または Visual Studio のようなツールを使用して StronglyTypedResourceBuilder
    // クラスから自動生成されました。
    // メンバーを追加または削除するには、.ResX ファイルを編集して、/str オプションを指定して ResGen
    // を実行し直すか、または VS プロジェクトをビルドし直します。
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    internal class Resources {
        
        private static global::System.Resources.ResourceManager resourceMan;
        
        private static global::System.Globalization.CultureInfo resourceCulture;
        
        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")]
        internal Resources() {
        }
        
        /// <summary>
        ///   このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        /// </summary>
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Resources.ResourceManager ResourceManager {
            get {
                if (object.ReferenceEquals(resourceMan, null)) {
                    global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager("FcDalriroMedicineNoteProvider.Properties.Resources", typeof(Resources).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }
        
        /// <summary>
        ///   厳密に型指定されたこのリソース クラスを使用して、すべてのリソース検索に対する現在のスレッドの CurrentUICulture
        ///   プロパティをオーバーライドします。
        /// </summary>
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Globalization.CultureInfo Culture {
            get {
                return resourceCulture;
            }
            set {
                resourceCulture = value;
            }
        }
        
        /// <summary>
        ///   は既に登録されています(処方箋番号,医薬品ID,医薬品識別名,分割区分) に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string AlreadyExistErrMsg {
            get {
                return ResourceManager.GetString("AlreadyExistErrMsg", resourceCulture);
            }
        }
        
        /// <summary>
        ///   電子認証ＩＤが34桁で入力されていません。 に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string CertificationErrMsg {
            get {
                return ResourceManager.GetString("CertificationErrMsg", resourceCulture);
            }
        }
        
        /// <summary>
        ///   は7桁か8桁で入力してください に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string ClientCodeErrMsg {
            get {
                return ResourceManager.GetString("ClientCodeErrMsg", resourceCulture);
            }
        }
        
        /// <summary>
        ///   薬袋忘れ以外、残薬状況は入力できません に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string CombinationErrMsg {
            get {
                return ResourceManager.GetString("CombinationErrMsg", resourceCulture);
            }
        }
        
        /// <summary>
        ///   提供時情報を取得できませんでした に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string DataNotFound {
            get {
                return ResourceManager.GetString("DataNotFound", resourceCulture);
            }
        }
        
        /// <summary>
        ///   は入力値が不正です に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string ErrMsg {
            get {
                return ResourceManager.GetString("ErrMsg", resourceCulture);
            }
        }
        
        /// <summary>
        ///   未登録医薬品がないので、内部処理エラーです に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string InternalErrMsg {
            get {
                return ResourceManager.GetString("InternalErrMsg", resourceCulture);
            }
        }
        
        /// <summary>
        ///   は薬局IDが識別できません(プロバイダの設定が不正) に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string InvalidPharmacyID {
            get {
                return ResourceManager.GetString("InvalidPharmacyID", resourceCulture);
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap MedicineSampleImage {
            get {
                object obj = ResourceManager.GetObject("MedicineSampleImage", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   は処方箋の医療機関＿薬局の登録データと合致しません に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string NoDalriroMemberErrMsg {
            get {
                return ResourceManager.GetString("NoDalriroMemberErrMsg", resourceCulture);
            }
        }
        
        /// <summary>
        ///   は未登録医薬品ですので、削除できません に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string NotDeleteErrMsg {
            get {
                return ResourceManager.GetString("NotDeleteErrMsg", resourceCulture);
            }
        }
        
        /// <summary>
        ///   現在登録している処方箋はすでに登録済み です に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string NotRegistErrMsg {
            get {
                return ResourceManager.GetString("NotRegistErrMsg", resourceCulture);
            }
        }
        
        /// <summary>
        ///    は必須かつ入力されていないため、実行できません。 に類似しているローカライズされた文字列を検索します。
        /// </summary>
        internal static string ValidationErrMsg {
            get {
                return ResourceManager.GetString("ValidationErrMsg", resourceCulture);
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap アイコン_1_利用者情報_未定 {
            get {
                object obj = ResourceManager.GetObject("アイコン_1_利用者情報_未定", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap アイコン_1_利用者情報_要介護1 {
            get {
                object obj = ResourceManager.GetObject("アイコン_1_利用者情報_要介護1", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap アイコン_1_利用者情報_要介護2 {
            get {
                object obj = ResourceManager.GetObject("アイコン_1_利用者情報_要介護2", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap アイコン_1_利用者情報_要介護3 {
            get {
                object obj = ResourceManager.GetObject("アイコン_1_利用者情報_要介護3", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap アイコン_1_利用者情報_要介護4 {
            get {
                object obj = ResourceManager.GetObject("アイコン_1_利用者情報_要介護4", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap アイコン_1_利用者情報_要介護5 {
            get {
                object obj = ResourceManager.GetObject("アイコン_1_利用者情報_要介護5", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap アイコン_1_利用者情報_要支援1 {
            get {
                object obj = ResourceManager.GetObject("アイコン_1_利用者情報_要支援1", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap アイコン_1_利用者情報_要支援2 {
            get {
                object obj = ResourceManager.GetObject("アイコン_1_利用者情報_要支援2", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap ネームプレート_1_利用者 {
            get {
                object obj = ResourceManager.GetObject("ネームプレート_1_利用者", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap 処方箋_凡例 {
            get {
                object obj = ResourceManager.GetObject("処方箋_凡例", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   関連付けされた型 System.Drawing.Bitmap のローカライズされたリソースを検索します。
        /// </summary>
        internal static System.Drawing.Bitmap 名前欄_1利用者情報 {
            get {
                object obj = ResourceManager.GetObject("名前欄_1利用者情報", resourceCulture);
                return ((System.Drawing.Bitmap)(obj));
            }
        }
    }
}
