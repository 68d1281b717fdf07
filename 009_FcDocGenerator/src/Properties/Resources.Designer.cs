namespace FcDocGenerator.Properties {
    /// <summary>
    ///   ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    /// </summary>
    // このクラスは StronglyTypedResourceBuilder クラスが ResGen
    // または Visual Studio のようなツールを使用して自動生成されました。
    // メンバーを追加または削除するには、.ResX ファイルを編集して、/str オプションと共に
    // ResGen を実行し直すか、または VS プロジェクトをビルドし直します。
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
                    global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager("FcDocGenerator.Properties.Resources", typeof(Resources).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }
        
        /// <summary>
        ///   このリソース クラスを使用して、すべての resource lookup 操作の
        ///   現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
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
        ///   System.Drawing.Bitmap 型の (Bitmap) をルックアップします。
        /// </summary>
        internal static global::System.Drawing.Bitmap person_female {
            get {
                object obj = ResourceManager.GetObject("person_female", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   System.Drawing.Bitmap 型の (Bitmap) をルックアップします。
        /// </summary>
        internal static global::System.Drawing.Bitmap person_male {
            get {
                object obj = ResourceManager.GetObject("person_male", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        /// <summary>
        ///   プロセス管理票 に類似しているローカライズされたリソースを検索します。
        /// </summary>
        internal static byte[] プロセス管理票 {
            get {
                object obj = ResourceManager.GetObject("プロセス管理票", resourceCulture);
                return ((byte[])(obj));
            }
        }
        
        /// <summary>
        ///   (バイト配列) をルックアップします。
        /// </summary>
        internal static byte[] リハビリテーション会議録 {
            get {
                object obj = ResourceManager.GetObject("リハビリテーション会議録", resourceCulture);
                return ((byte[])(obj));
            }
        }
        
        /// <summary>
        ///   リハビリテーション計画書 に類似しているローカライズされたリソースを検索します。
        /// </summary>
        internal static byte[] リハビリテーション計画書 {
            get {
                object obj = ResourceManager.GetObject("リハビリテーション計画書", resourceCulture);
                return ((byte[])(obj));
            }
        }
        
        /// <summary>
        ///   リハビリテーション計画書_縦 に類似しているローカライズされたリソースを検索します。
        /// </summary>
        internal static byte[] リハビリテーション計画書_縦 {
            get {
                object obj = ResourceManager.GetObject("リハビリテーション計画書_縦", resourceCulture);
                return ((byte[])(obj));
            }
        }
        
        /// <summary>
        ///   個別機能訓練計画書 に類似しているローカライズされたリソースを検索します。
        /// </summary>
        internal static byte[] 個別機能訓練計画書 {
            get {
                object obj = ResourceManager.GetObject("個別機能訓練計画書", resourceCulture);
                return ((byte[])(obj));
            }
        }
        
        /// <summary>
        ///   地域密着型通所介護計画書 に類似しているローカライズされたリソースを検索します。
        /// </summary>
        internal static byte[] 地域密着型通所介護計画書 {
            get {
                object obj = ResourceManager.GetObject("地域密着型通所介護計画書", resourceCulture);
                return ((byte[])(obj));
            }
        }
        
        /// <summary>
        ///   居宅訪問シート に類似しているローカライズされたリソースを検索します。
        /// </summary>
        internal static byte[] 居宅訪問シート {
            get {
                object obj = ResourceManager.GetObject("居宅訪問シート", resourceCulture);
                return ((byte[])(obj));
            }
        }
        
        /// <summary>
        ///   生活行為向上リハビリテーション実施計画 に類似しているローカライズされたリソースを検索します。
        /// </summary>
        internal static byte[] 生活行為向上リハビリテーション実施計画 {
            get {
                object obj = ResourceManager.GetObject("生活行為向上リハビリテーション実施計画", resourceCulture);
                return ((byte[])(obj));
            }
        }
        
        /// <summary>
        ///   興味関心シート に類似しているローカライズされたリソースを検索します。
        /// </summary>
        internal static byte[] 興味関心シート {
            get {
                object obj = ResourceManager.GetObject("興味関心シート", resourceCulture);
                return ((byte[])(obj));
            }
        }
        
        /// <summary>
        ///   通所_訪問リハビリテーション計画書アセスメント に類似しているローカライズされたリソースを検索します。
        /// </summary>
        internal static byte[] 通所_訪問リハビリテーション計画書アセスメント {
            get {
                object obj = ResourceManager.GetObject("通所_訪問リハビリテーション計画書アセスメント", resourceCulture);
                return ((byte[])(obj));
            }
        }
        
        /// <summary>
        ///   通所_訪問リハビリテーション計画書アセスメント_縦 に類似しているローカライズされたリソースを検索します。
        /// </summary>
        internal static byte[] 通所_訪問リハビリテーション計画書アセスメント_縦 {
            get {
                object obj = ResourceManager.GetObject("通所_訪問リハビリテーション計画書アセスメント_縦", resourceCulture);
                return ((byte[])(obj));
            }
        }
        
        /// <summary>
        ///   通所介護計画書 に類似しているローカライズされたリソースを検索します。
        /// </summary>
        internal static byte[] 通所介護計画書 {
            get {
                object obj = ResourceManager.GetObject("通所介護計画書", resourceCulture);
                return ((byte[])(obj));
            }
        }
    }
}
