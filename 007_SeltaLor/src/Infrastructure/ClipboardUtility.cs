/*
 * Puts text on the clipboard as Unicode text. After a COMException it retries once with
 * SetDataObject, and if the retry fails it logs the error instead of throwing.
 */
using System;
using System.Windows;

namespace SeltaLor.Infrastructure
{
    public static class ClipboardUtility
    {
        public static void SetText(string text)
        {
            // レスポンスがない場合に固まるのを防ぐ。UnauthorizedAccessExceptionを拾うため、Exception
            try
            {
                // Only COMException is caught here; other exceptions from this first call reach
                // the caller.
                Clipboard.SetText(
                      text
                    , System.Windows.TextDataFormat.UnicodeText);
            }
            catch (System.Runtime.InteropServices.COMException)
            {
                //　二回設定してはじめてなぜか正しく反映された
                //　やはり二回書いたしたら、エラーが発生する・・・
                try
                {
                    Clipboard.SetDataObject(text);
                }
                catch (Exception ex)
                {
                    App.ErrorFileLogger.Write(ex, "クリップボードの設定に失敗しました。処理を続行します。");
                }
            }
        }
    }
}
