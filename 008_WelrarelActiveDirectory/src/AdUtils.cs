using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.DirectoryServices;

namespace Welrarel.ActiveDirectory {
    /// <summary>
    /// An instance holds one set of connection settings, and every call reads them through the
    /// properties, so changing User or AdServer between calls takes effect on the next call.
    /// </summary>
    public class AdUtils {

        /// <summary>
        /// When User or Password stays null, lookups bind without explicit credentials rather than
        /// with these fields.
        /// </summary>
        string user;
        string password;
        string domain;
        string adServer;
        string ou;
        // Under Mono, Dispose closes an LDAP connection bound with a password in a race with its
        // reader thread (a NullReferenceException at random): there entries are not disposed, and
        // the server's idle timeout ends their connections.
        static bool mono = Type.GetType("Mono.Runtime") != null;

        public AdUtils() { }
        /// <summary>
        /// Leaves the account fields null, so lookups made through this instance bind without a
        /// user name.
        /// </summary>
        public AdUtils(string server) {
            this.adServer = server;
        }
        public AdUtils(string server, string username, string userpassword, string userdomain) {
            
            
            adServer = server;
            user = username;
            password = userpassword;
            domain = userdomain;

        }

        public string User {
            get { return user; }
            set { this.user = value; }
        }

        public string Password {
            get { return password; }
            set { this.password = value; }
        }
        public string AdServer {
            get {
                // When no server was given, the first read asks the rootDSE of the default domain
                // for its DNS host name and stores it in the field, so later reads reuse that
                // host.
                if (string.IsNullOrEmpty(adServer)) {
                    DirectoryEntry entry = new DirectoryEntry("LDAP://rootDSE");

                    this.adServer = (string)entry.Properties["dnsHostName"].Value;

                }
                return adServer;
            }
            set {
                this.adServer = value;
            }
        }
        public string Domain {
            get { return domain; }
            set { this.domain = value; }
        }
        public string Path {
            get {
                string ldap = string.Format("LDAP://{0}/rootDSE", AdServer);
                var entry = new DirectoryEntry(ldap);
                if (User != null && Domain != null) {
                    entry.Username = BindName(Domain + @"\" + User);
                    entry.Password = Password;
                }
                entry.AuthenticationType = AuthenticationTypes.Secure;
                // Mono loads the rootDSE only through Name; reading Properties first would search
                // "rootDSE" as a DN.
                string name = entry.Name;
                return string.Format("LDAP://{0}/{1}", AdServer,entry.Properties["defaultNamingContext"].Value);

            }
        }

        public string ConfigurationPath {
            get {
                string ldap = string.Format("LDAP://{0}/rootDSE", AdServer);
                var entry = new DirectoryEntry(ldap);
                if (User != null && Domain != null) {
                    entry.Username = Domain + @"\" + User;
                    entry.Password = Password;
                }
                entry.AuthenticationType = AuthenticationTypes.Secure;
                return string.Format("LDAP://{0}/CN=Microsoft Exchange,CN=Services,{1}", AdServer, entry.Properties["configurationNamingContext"].Value);
            }
        }

        /// <summary>
        /// Replaces each character that has meaning in a search filter with a backslash and two hex
        /// digits, so a*b becomes a\2ab and matches literally. Null comes back as null, and an
        /// empty string comes back empty.
        /// </summary>
        static string EscapeFilterValue(string value) {
            if (value == null) {
                return value;
            }
            StringBuilder sb = new StringBuilder();
            foreach (char ch in value) {
                switch (ch) {
                    case '\\': sb.Append(@"\5c"); break;
                    case '*': sb.Append(@"\2a"); break;
                    case '(': sb.Append(@"\28"); break;
                    case ')': sb.Append(@"\29"); break;
                    case '\0': sb.Append(@"\00"); break;
                    default: sb.Append(ch); break;
                }
            }
            return sb.ToString();
        }

        /// <summary>
        /// Mono ignores Secure and binds simply, where an LDAP server takes the name only as a DN,
        /// not as domain\user or user@domain. Under Mono the account is looked up anonymously by the
        /// name after "\" (with "@" as userPrincipalName, else as sAMAccountName) and its DN is sent;
        /// unknown names go as given.
        /// </summary>
        string BindName(string name) {
            if (!mono) {
                return name;
            }
            string account = name.Substring(name.IndexOf('\\') + 1);
            // This searcher binds to the server root without credentials, so the lookup needs the
            // server to allow anonymous searches.
            SearchResult result = new DirectorySearcher(new DirectoryEntry("LDAP://" + AdServer), string.Format(account.Contains("@") ? "(userPrincipalName={0})" : "(sAMAccountName={0})", EscapeFilterValue(account))).FindOne();
            return result == null ? name : result.Properties["distinguishedName"][0].ToString();
        }

        /// <summary>
        /// Finds the account whose proxyAddresses holds SMTP:&lt;Email&gt; and copies its names and
        /// addresses into a UserInfo. No match yields an empty UserInfo, and any failure inside the
        /// try comes back wrapped, with the original as the inner exception.
        /// </summary>
        public UserInfo GetUserInfoFromEmail(string Email) {
            
            DirectoryEntry entry = null;
            // A User containing @ is used as a principal name as is; any other User gets Domain
            // and a backslash in front before BindName.
            if (User == null || Password == null) {
                entry = new DirectoryEntry(Path);
            }
            else {
                string u;
                if (User.Contains("@")) {
                    u = User;
                }
                else {
                    u = Domain + @"\" + User;
                }
                entry = new DirectoryEntry(Path, BindName(u), Password, AuthenticationTypes.Secure);
                
            }
            try {
                // RefreshCache forces the bind (Mono has no NativeObject), so bad credentials or an
                // unreachable server fail here, inside the try, before any search is built.
                entry.RefreshCache();
                DirectorySearcher ds = new DirectorySearcher(entry);
                ds.PageSize = 100;
                ds.Filter = string.Format("(proxyAddresses=SMTP:{0})", EscapeFilterValue(Email));
                ds.PropertiesToLoad.Add("givenName");
                ds.PropertiesToLoad.Add("sn");
                ds.PropertiesToLoad.Add("mail");
                ds.PropertiesToLoad.Add("proxyAddresses");
                SearchResult result = ds.FindOne();
                if (result == null) {
                    return new UserInfo();
                }
                else {
                    UserInfo ui = new UserInfo();
                    if (result.Properties.Contains("mail")) {
                        // Only the first value is taken, lowered so it can be compared with the
                        // lowered proxy addresses below.
                        ui.Email = result.Properties["mail"][0].ToString().ToLower();
                    }
                    if (result.Properties.Contains("givenName")) {
                        ui.FirstName = result.Properties["givenName"][0].ToString();
                    }
                    if (result.Properties.Contains("sn")) {
                        ui.LastName = result.Properties["sn"][0].ToString();
                    }
                    if (result.Properties.Contains("proxyAddresses")) {

                        ResultPropertyValueCollection aliases = result.Properties["proxyAddresses"];
                
                        List<string> proxyAddresses = new List<string>();
                        for (int i = 0; i < aliases.Count; i++) {
                            string proxyAddress = aliases[i].ToString().ToLower();
                            if (proxyAddress.StartsWith("smtp:")) {
                                string address = proxyAddress.Substring(proxyAddress.IndexOf(":") + 1);
                                if (address != ui.Email) {
                                    proxyAddresses.Add(address);
                                }

                            }                        

                        }
                        ui.Addresses = proxyAddresses;
                    }
                    return ui;
                }

            }
            catch (Exception ex) {
                throw new Exception("Error authenticating user (getUserInfoFromEmail).", ex);
            }

        }
        
        /// <summary>
        /// Works like GetUserInfoFromEmail but matches by account name: a name with @ is searched
        /// as userPrincipalName, any other as sAMAccountName. A null UserName fails inside the try
        /// and so also comes back wrapped.
        /// </summary>
        public UserInfo GetUserInfo(string UserName) {

            DirectoryEntry entry = null;
            if (User == null || Password == null) {
                entry = new DirectoryEntry(Path);
            }
            else {
                string u;
                if (User.Contains("@")) {
                    u = User;
                }
                else {
                    u = Domain + @"\" + User;
                }
                entry = new DirectoryEntry(Path, BindName(u), Password, AuthenticationTypes.Secure);

            }
            try {
                // RefreshCache forces the bind (Mono has no NativeObject), so connection and
                // credential failures surface here and get wrapped by the catch below.
                entry.RefreshCache();
                DirectorySearcher ds = new DirectorySearcher(entry);
                ds.PageSize = 100;
                if (UserName.Contains("@")) {
                    ds.Filter = string.Format("(userPrincipalName={0})", EscapeFilterValue(UserName));
                }
                else
                {
                    ds.Filter = string.Format("(sAMAccountName={0})", EscapeFilterValue(UserName));
                }
                ds.PropertiesToLoad.Add("givenName");
                ds.PropertiesToLoad.Add("sn");
                ds.PropertiesToLoad.Add("mail");
                ds.PropertiesToLoad.Add("proxyAddresses");
                SearchResult result = ds.FindOne();
                if (result == null) {
                    return new UserInfo();
                }
                else {
                    UserInfo ui = new UserInfo();
                    if (result.Properties.Contains("mail")) {
                        ui.Email = result.Properties["mail"][0].ToString().ToLower();
                    }
                    if (result.Properties.Contains("givenName")) {
                        ui.FirstName = result.Properties["givenName"][0].ToString();
                    }
                    if (result.Properties.Contains("sn")) {
                        ui.LastName = result.Properties["sn"][0].ToString();
                    }
                    if (result.Properties.Contains("proxyAddresses")) {

                        ResultPropertyValueCollection aliases = result.Properties["proxyAddresses"];
                        List<string> proxyAddresses = new List<string>();
                        for (int i = 0; i < aliases.Count; i++) {
                            string proxyAddress = aliases[i].ToString().ToLower();
                            if (proxyAddress.StartsWith("smtp:")) {
                                string address = proxyAddress.Substring(proxyAddress.IndexOf(":") + 1);
                                if (address != ui.Email) {
                                    proxyAddresses.Add(address);
                                }

                            }

                        }
                        ui.Addresses = proxyAddresses;
                    }
                    return ui;
                }

            }
            catch (Exception ex) {
                throw new Exception("Error authenticating user (GetUserInfo).", ex);
            }

        }

        /// <summary>
        /// Reports whether any account has the proxyAddresses value SMTP:&lt;EmailAddress&gt;. It
        /// uses the stored account only when Domain, User and Password are all set, and then always
        /// puts Domain in front. Exceptions from the bind or the search reach the caller unwrapped.
        /// </summary>
        public bool IsValidEmail(string EmailAddress) {
            DirectoryEntry entry = null;
            SearchResult result = null;
            if (Domain == null || User == null || Password == null) {
                entry = new DirectoryEntry(Path);

                entry.RefreshCache();
                // Outside Mono the using disposes the entry after the search; under Mono the
                // variable is null and the using does nothing.
                using (DirectoryEntry entry1 = mono ? null : entry) {
                    DirectorySearcher ds = new DirectorySearcher(entry, string.Format("(proxyAddresses=SMTP:{0})", EscapeFilterValue(EmailAddress)));
                    // SizeLimit caps how many entries the server returns, and only whether one
                    // exists matters here.
                    ds.SizeLimit = 10;
                    result = ds.FindOne();
                }
            }
            else {
                string u = Domain + @"\" + User;
                entry = new DirectoryEntry(Path, BindName(u), Password, AuthenticationTypes.Secure);
                entry.RefreshCache();
                using (DirectoryEntry entry2 = mono ? null : entry) {
              
                    DirectorySearcher ds = new DirectorySearcher(entry, string.Format("(proxyAddresses=SMTP:{0})", EscapeFilterValue(EmailAddress))); 
                    ds.SizeLimit = 10;

                    result = ds.FindOne();
                }
            }
            if (result != null) {
                return true;
            }
            return false;

        }

        public Boolean Authenticate(string u, string p, string d) {
            string userName = BindName(d + @"\" + u);
            DirectoryEntry entry = new DirectoryEntry(Path, userName, p, AuthenticationTypes.Secure | AuthenticationTypes.FastBind);
            try {
                using (DirectoryEntry entry1 = mono ? null : entry) {
                    entry.RefreshCache();
                }
                return true;

            }
            catch (Exception ex) when (ex.Message == "Invalid Credentials" || ex.Message == "Invalid DN Syntax") {
                // Mono throws its LDAP library's exception: a wrong password, or a name that is no account.
                return false;
            }
            catch (System.Runtime.InteropServices.COMException ex) {
                // Only this error code is taken as a failed login; any other COM error is rethrown
                // with its stack intact.
                if (ex.ErrorCode == -2147023570) {
                    // Login or password is incorrect
                    return false;
                }
                else {
                    throw;
                }
            }
        }

    }
}
