using System.Diagnostics.Contracts;

namespace DalveRia.Utilities
{
	/// <summary>
	/// コード契約に関するユーティリティです。
	/// </summary>
	public static class ContractUtility
	{
		#region Methods

		/// <summary>
		/// 指定の <paramref name="s"/> が <c>null</c> か空文字かホワイトスペースだけで構成されているかを判断する。
		/// </summary>
		/// <param name="s">対象の文字列。</param>
		/// <returns>指定の <paramref name="s"/> が <c>null</c> か空文字かホワイトスペースだけであれば <c>true</c>、それ以外は <c>false</c>。</returns>
		[Pure]
		public static bool IsNullOrWhiteSpace(string s)
		{
			return string.IsNullOrWhiteSpace(s);
		}
		#endregion
	}
}
