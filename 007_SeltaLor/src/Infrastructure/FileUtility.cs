/*
 * Wraps the Microsoft.Win32 open and save dialogs, writes streams to disk and clears out working
 * folders. Downloads go through SaveOrOpenDownloadFile: PDF and text files are written under a new
 * tick-named subfolder of a work directory and then opened, while other types go through the save
 * dialog and a completion message. Cleanup runs in two passes: it deletes every file it can, then
 * removes the directories left empty, from the bottom up. The message box service and the start
 * tick are both set once, when the type is first used.
 */
using Microsoft.Win32;
using Microsoft.Practices.Unity;
using System.IO;
using System.Linq;
using System;
using SeltaLor.Services;
using System.Diagnostics;

namespace SeltaLor.Infrastructure
{
    public static class FileUtility
    {
        public static readonly string AllFilter = "すべてのファイル(*.*)|*.*";
        public static readonly string CsvFilter = "CSVファイル(*.csv)|*.csv";
        public static readonly string PdfFilter = "PDFファイル(*.pdf)|*.pdf";
        /// <summary>
        /// Resolved from the Unity container during type initialization, so IMessageBoxService must
        /// be registered before any FileUtility member is first used; a failed resolve surfaces as
        /// a TypeInitializationException.
        /// </summary>
        private static readonly IMessageBoxService messageBoxService = UnityInjector.Container.Resolve<IMessageBoxService>();
        /// <summary>
        /// Tick count captured once at type initialization; BuildUniquePathString(true) measures
        /// from this point.
        /// </summary>
        private static readonly long OffsetTicks = DateTime.Now.Ticks;

        public static string SelectFile(string initialDirectory, string defaultFileName, string filter)
        {
            // Single selection: a cancelled dialog yields an empty array, so FirstOrDefault
            // returns null.
            var files = SelectFiles(initialDirectory, defaultFileName, filter, false);
            return files.FirstOrDefault();
        }

        public static string[] SelectFiles(string initialDirectory, string defaultFileName, string filter)
        {
            return SelectFiles(initialDirectory, defaultFileName, filter, true);
        }
        private static string[] SelectFiles(string initialDirectory, string defaultFileName, string filter, bool multiSelect)
        {
            var dialog = new OpenFileDialog
            {
                InitialDirectory = initialDirectory,
                FileName = defaultFileName,
                Title = "ファイルの選択",
                Filter = filter,
                Multiselect = multiSelect,
            };

            // ShowDialog returns bool?, so both false and null count as a cancel, and callers get
            // an empty array rather than null.
            if (dialog.ShowDialog() != true)
                return new string[0];   // No file selected

            return dialog.FileNames;
        }

        public static string SelectSavePath(string initialDirectory, string defaultFileName, string filter)
        {
            var dialog = new SaveFileDialog
            {
                InitialDirectory = initialDirectory,
                FileName = defaultFileName,
                Title = "保存先の指定",
                Filter = filter,
            };

            if (dialog.ShowDialog() != true)
                return null;   // No path selected

            return dialog.FileName;
        }

        public static void SaveFile(Stream inputStream, string filePath)
        {
            // File.Create replaces any existing file at the path.
            using (var fs = File.Create(filePath))
            {
                // Rewinds so the whole stream is written even if it was already read; this needs a
                // seekable stream.
                inputStream.Position = 0;
                inputStream.CopyTo(fs);
            }
        }

        /// <summary>
        /// Prompts for a save path, then saves the file and returns the output path.
        /// </summary>
        /// <returns>Returns the output path of the file if saved, otherwise nothing (null).</returns>
        public static string SaveFile(Stream inputStream, string initialDirectory, string fileName, string filter)
        {
            var savePath = SelectSavePath(initialDirectory, fileName, filter);
            if (string.IsNullOrEmpty(savePath))
                return null;    // No path was selected

            // The stream is disposed only once a path has been chosen; on cancel the caller still
            // owns it.
            using (inputStream)
            {
                SaveFile(inputStream, savePath);
            }
            return savePath;
        }

        /// <summary>
        /// PDF・テキストは作業ディレクトリ配下に保存して開き、それ以外は保存先を指定して保存する
        /// </summary>
        public static void SaveOrOpenDownloadFile(
            Stream stream, string fileName, string workParentDir)
        {
            if (string.Equals(Path.GetExtension(fileName), ".pdf", StringComparison.OrdinalIgnoreCase) ||
                string.Equals(Path.GetExtension(fileName), ".txt", StringComparison.OrdinalIgnoreCase))
            {
                // Ticks elapsed since type initialization name the new subfolder; for example, 1.5
                // seconds after first use gives "15000000".
                var now = BuildUniquePathString(true);
                var saveDirPath = Path.Combine(workParentDir, now);
                Directory.CreateDirectory(saveDirPath);

                var saveFilePath = Path.Combine(saveDirPath, fileName);

                try
                {
                    // The trailing separator keeps a sibling such as C:\work\1234 from matching
                    // the prefix C:\work\123. A name like ..\a.pdf resolves outside the subfolder
                    // and is rejected.
                    var fullSaveDirPath = Path.GetFullPath(saveDirPath)
                        .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
                    if (!Path.GetFullPath(saveFilePath).StartsWith(fullSaveDirPath, StringComparison.OrdinalIgnoreCase))
                    {
                        throw new ArgumentException($"ファイル名が不正です。（{fileName}）", nameof(fileName));
                    }

                    // Disposing the returned Process only releases its handle, and the opened
                    // application keeps running; using also accepts a null Process.
                    using (SaveAndOpenFile(stream, saveFilePath)) { }
                }
                catch (PathTooLongException)
                {
                    // Thrown while resolving the path or creating the file; the full path is
                    // logged, then the exception is rethrown to the caller.
                    var message = $"ファイルパスが長すぎます。（{saveFilePath}）";
                    App.ErrorFileLogger.Write(new Exception(message));
                    throw;
                }
            }
            else
            {
                // A null initial directory leaves the dialog's starting folder to its default.
                SaveFileWithCompletionMessage(stream, null, fileName, AllFilter);
            }
        }

        public static string BuildUniquePathString(bool inProcess)
        {
            var ticks = DateTime.Now.Ticks;

            // Without inProcess, the absolute DateTime.Now tick count is returned.
            if (inProcess)
            {
                ticks -= OffsetTicks;
            }

            return ticks.ToString();
        }

        public static string SaveFileWithCompletionMessage(Stream inputStream, string initialDirectory, string fileName, string filter)
        {
            var savePath = FileUtility.SaveFile(inputStream, initialDirectory, fileName, filter);
            // The confirmation appears only when a path was chosen and the save finished.
            if (!string.IsNullOrEmpty(savePath)) // No error
            {
                messageBoxService.ShowInformation("ファイルを保存しました。");
            }
            return savePath;
        }

        /// <summary>
        /// パスにファイルを保存し、プロセスを開く
        /// </summary>
        private static Process SaveAndOpenFile(Stream inputStream, string filePath)
        {
            SaveFile(inputStream, filePath);
            // Process.Start with a file path opens the file in the application associated with its
            // type.
            return Process.Start(filePath);
        }

        /// <summary>
        /// 配下のファイルを消せる範囲で消すメソッド
        /// </summary>
        /// <param name="dir"></param>
        public static void DeleteAsPossible(string dir)
        {
            // ファイル削除
            foreach (var file in Directory.EnumerateFiles(dir, "*", SearchOption.AllDirectories))
            {
                // 使用中等で消せないものはとりあえず無視する
                DeleteFile(file);
            }

            // 空ディレクトリを万遍なく削除
            DeleteAllEmptyDirectories(dir, true);
        }

        public static void DeleteAllEmptyDirectories(string parentDir, bool deleteParent)
        {
            // Each child is recursed into before its own emptiness test, so a folder whose
            // subfolders were all removed by the recursion is removed in the same pass.
            foreach (var dir in Directory.EnumerateDirectories(parentDir))
            {
                // 子フォルダを再帰的に呼び出す
                DeleteAllEmptyDirectories(dir, false);

                // ディレクトリ削除
                if (!Directory.EnumerateFiles(dir).Any() &&
                    !Directory.EnumerateDirectories(dir).Any())
                {
                    Directory.Delete(dir, false);
                }
            }

            if (deleteParent &&
                !Directory.EnumerateFiles(parentDir).Any() &&
                !Directory.EnumerateDirectories(parentDir).Any())
            {
                // Only the top-level call passes true; the folder is kept if files that could
                // not be deleted remain.
                Directory.Delete(parentDir);
            }
        }

        /// <summary>
        /// ファイル削除
        /// </summary>
        public static bool DeleteFile(string path)
        {
            try
            {
                // File.Delete does not throw for a missing file, so that case returns true; any
                // exception, such as one for a locked file, returns false.
                File.Delete(path);

                return true;
            }
            catch
            {
                // 消せるものを消す方針のため、消せなくても無視
                // 必要なら返却値で判別できる
                return false;
            }
        }
    }
}
