using System;
using System.Collections.Generic;
using System.Linq;
using DalveRia.Json;
using DalveRia.Transmission;
using SeltaLor.ViewModels;

namespace SeltaLor.Models
{
    /// <summary>
    /// VALDERIA にログインするユーザーです。ログインで得たアクセストークンと事業所を持ちます。
    /// </summary>
    public class User : IUnauthorized, IAuthorized
    {
        public event EventHandler LoggedIn;
        public event EventHandler LoggedOut;

        public SortedDictionary<string, string> SupportedOfficeNumberNames { get; set; }

        public string AccessToken { get; private set; }

        public bool IsAuthorized
        {
            get { return AccessToken != null; }
        }

        /// <summary>ログインで得た事業所のうち、伝送できるもの。</summary>
        public IEnumerable<Office> Offices { get; private set; } = Enumerable.Empty<Office>();

        public IAuthorized Login(string corpId, string loginId, string password)
        {
            var result = new LoginPost().Authenticate(new LoginParameter { hojin_id = corpId, login_id = loginId, password = password });
            if (result == null)
            {
                return null;
            }

            AccessToken = result.access_token;
            Offices = (result.jigyosho_list ?? new LoginJigyoshoInfo[0])
                .Where(j => SupportedOfficeNumberNames == null || SupportedOfficeNumberNames.ContainsKey(j.jigyosho_number))
                .Select(j => new Office { Id = j.jigyosho_id, Number = j.jigyosho_number, Name = j.jigyosho_name })
                .ToList();

            // 次回のログイン画面に出す
            Properties.Settings.Default.CorpId = corpId;
            Properties.Settings.Default.LoginId = loginId;
            Properties.Settings.Default.Save();

            LoggedIn?.Invoke(this, EventArgs.Empty);
            return this;
        }

        public void Logout()
        {
            AccessToken = null;
            Offices = Enumerable.Empty<Office>();
            LoggedOut?.Invoke(this, EventArgs.Empty);
        }
    }
}
