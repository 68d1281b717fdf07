using System.Collections.Generic;
using System.IO;
using DalveRia.Utilities;

namespace DalveRia.Json
{
    /// <summary>
    /// 請求ファイル送信 (/apiSend/doSend/) の要求パラメータ: 1 事業所分の請求ファイルです。
    /// </summary>
    public class ClaimParameter : OfficeParameterBase
    {
        /// <summary>1 回の送信で送れるファイルの上限。</summary>
        public const int MaxFileCount = 10;

        public List<ClaimFileEntry> ClaimFileEntries { get; } = new List<ClaimFileEntry>();

        public ClaimParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }

        /// <summary>
        /// ClaimFileEntries の順に平文のストリームを返します。パスで指定したものは開き (暗号化ファイルは復号し)、
        /// ストリームで指定したものは先頭へ戻して返します。
        /// </summary>
        public IEnumerable<Stream> EnumerateClaimFileStreams()
        {
            foreach (var entry in ClaimFileEntries)
            {
                if (entry.Stream != null)
                {
                    entry.Stream.Position = 0;
                    yield return entry.Stream;
                }
                else
                {
                    yield return ClaimFileUtility.GetPlainReaderStream(entry.FullPath);
                }
            }
        }
    }
}
