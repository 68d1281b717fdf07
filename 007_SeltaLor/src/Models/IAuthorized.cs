namespace SeltaLor.Models
{
    /// <summary>
    /// ログイン済みのユーザーに対してできる操作です。
    /// </summary>
    public interface IAuthorized
    {
        string AccessToken { get; }

        void Logout();
    }
}
