using System;
using System.Diagnostics;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// エラーログに書く、アセンブリと実行環境の情報です。
    /// </summary>
    public class SystemInfo
    {
        public SystemInfo(Assembly assembly)
        {
            var location = assembly.Location;
            FileName = Path.GetFileName(location);
            AssemblyVersion = assembly.GetName().Version.ToString();
            FileVersion = FileVersionInfo.GetVersionInfo(location).FileVersion;
            FileCreationTime = File.GetCreationTime(location);
            FileLastWriteTime = File.GetLastWriteTime(location);
            IsDebug = assembly.GetCustomAttributes<DebuggableAttribute>().Any(a => a.IsJITTrackingEnabled);
            Language = CultureInfo.CurrentUICulture.Name;
            MachineName = Environment.MachineName;
            HostName = Dns.GetHostName();
            OSVersion = Environment.OSVersion.ToString();
            DotNETVersion = Environment.Version.ToString();
            UserName = Environment.UserName;
            ProcessMemory = Environment.WorkingSet;
        }

        public string FileName { get; }
        public string AssemblyVersion { get; }
        public string FileVersion { get; }
        public DateTime FileCreationTime { get; }
        public DateTime FileLastWriteTime { get; }
        public bool IsDebug { get; }
        public string Language { get; }
        public string MachineName { get; }
        public string HostName { get; }
        public string OSVersion { get; }
        public string DotNETVersion { get; }
        public string UserName { get; }
        public long ProcessMemory { get; }
    }
}
