/*
 * Single-instance application entry that uses a named mutex to refuse a second copy, then turns
 * command-line arguments into static settings that other code reads: the user, a service list, a
 * type and an edition. Startup stops early when arguments run out, leaving the remaining settings
 * at their defaults. Exit releases the mutex only when startup acquired it.
 */
using FCLib;
using FCLib.en;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using System.Windows;
namespace FcDocGenerator
{
    /// <summary>
    /// App.xaml の相互作用ロジック
    /// </summary>
    public partial class App : Application
    {
        /// <summary>
        /// Named mutex visible to other processes; startup sets this field to null when another
        /// instance owns it, and Exit relies on that null to skip releasing.
        /// </summary>
        private Mutex mutex = new Mutex(false, PROGRAM_NAME);
        public const string PROGRAM_NAME = "帳票フォーマット出力";

        #region Attributeプロパティ

        private static string _makeUser = null;
        public static string _MakeUser
        {
            get { return _makeUser; }
            set { _makeUser = value; }
        }

        private static List<string> _listServiceItems = null;
        public static List<string> _listService
        {
            get { return _listServiceItems; }
            set { _listServiceItems = value; }
        }

        private static FcType _fcType;
        public static FcType _FcType
        {
            get { return _fcType; }
            set { _fcType = value; }
        }

        private static FC_エディション _edition;
        public static FC_エディション _Edition
        {
            get { return _edition; }
            set { _edition = value; }
        }

        public enum FcType
        {
            FCK,
            FCS
        }
        #endregion

        #region EventMethod

        private void Application_Startup(object sender, StartupEventArgs e)
        {
            // A timeout of zero tests without waiting, so false means another process already
            // holds the mutex.
            if (!mutex.WaitOne(0, false))
            {      // 排他的オープンを試みる
                MessageBox.Show("帳票フォーマット出力は既に起動しています。", PROGRAM_NAME, MessageBoxButton.OK, MessageBoxImage.Exclamation);
                mutex.Close();
                this.mutex = null;
                this.Shutdown();
                return;
            }
            // With no arguments, every static setting keeps its default and the closing call at
            // the end of this method is not made.
            if (e.Args.Length < 1) { return; }
            if (e.Args[0].Contains("admin"))
            {
                _MakeUser = "";
            }
            else
            {
                // Placeholders turn back into half-width and full-width spaces, so "A[han_space]B"
                // becomes "A B".
                _MakeUser = e.Args[0].Replace("[han_space]", " ").Replace("[_zen_space]", "　");
            }
            if (e.Args.Length < 2) { return; }
            // The second argument is split on '$', so "x$y" yields two items.
            _listService = new List<string>(e.Args[1].Split('$'));
            _FcType = FcType.FCK;
            for (int i = 2; i < e.Args.Length; i++)
            {
                //引数(名前=値)によって設定を変える
                string[] splitString = e.Args[i].Split('=');
                // Only name=value pairs with exactly one '=' are used; "Ed=3" is read, while
                // "flag" or "a=b=c" is skipped.
                if (splitString.Length != 2)
                {
                    continue;
                }
                string vname = splitString[0];
                string value = splitString[1].Replace("[han_space]", " ").Replace("[_zen_space]", "　");

                switch (vname)
                {
                    case "FcType":
                        // Any other value leaves the FCK default set before the loop.
                        if (value.Equals(FcType.FCS.ToString()))
                        {
                            _FcType = FcType.FCS;
                        }
                        else if (value.Equals(FcType.FCK.ToString()))
                        {
                            _FcType = FcType.FCK;
                        }
                        break;
                    case "Ed":
                        // The parsed integer is cast to the edition enum without a range check.
                        _Edition = (FC_エディション)int.Parse(value);
                        break;
                }
            }
            fc._AdoObj_ReNew(false);
        }

        private void Application_Exit(object sender, ExitEventArgs e)
        {
            // すでに起動中確認用Mutex
            if (this.mutex != null)
            {
                // Reached only in the instance that acquired the mutex at startup.
                this.mutex.ReleaseMutex();
                this.mutex.Close();
                this.mutex = null;
            }
        }
        #endregion
    }
}
