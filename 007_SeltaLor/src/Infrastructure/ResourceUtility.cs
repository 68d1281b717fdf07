using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Resources;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// アセンブリに埋め込まれた XAML (g.resources の .baml) のパスを扱います。
    /// </summary>
    public static class ResourceUtility
    {
        /// <summary>アセンブリが持つ XAML リソースのパス (例: themes/standarddictionary.xaml) を返します。</summary>
        public static IEnumerable<string> GetResourceXamlPaths(Assembly assembly)
        {
            var resourceName = assembly.GetName().Name + ".g.resources";
            using (var stream = assembly.GetManifestResourceStream(resourceName))
            {
                if (stream == null) return Enumerable.Empty<string>();
                using (var reader = new ResourceReader(stream))
                {
                    return reader.Cast<DictionaryEntry>()
                        .Select(e => (string)e.Key)
                        .Where(k => k.EndsWith(".baml"))
                        .Select(k => k.Substring(0, k.Length - ".baml".Length) + ".xaml")
                        .ToList();
                }
            }
        }
    }
}
