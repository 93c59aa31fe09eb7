/*
 * Maps the attributes of each add element under pop3Servers to typed properties through
 * ConfigurationElement's indexer. The section has a single unnamed property marked as its default
 * collection. That makes the add elements its direct children, with no wrapping element between
 * them.
 */
using System.Configuration;

namespace Welrarel.SpamCenter.Common
{
    /// <summary>
    /// One POP3 mailbox of the pop3Servers section, keyed by server name
    /// </summary>
    public sealed class ServerElement : ConfigurationElement
    {
        /// <summary>
        /// serverName is the key, so the collection tells its entries apart by that attribute.
        /// </summary>
        [ConfigurationProperty("serverName", IsKey = true)]
        public string ServerName { get { return (string)this["serverName"]; } set { this["serverName"] = value; } }

        [ConfigurationProperty("accountName")]
        public string AccountName { get { return (string)this["accountName"]; } set { this["accountName"] = value; } }

        [ConfigurationProperty("port")]
        public int Port { get { return (int)this["port"]; } set { this["port"] = value; } }

        [ConfigurationProperty("useSsl")]
        public bool UseSsl { get { return (bool)this["useSsl"]; } set { this["useSsl"] = value; } }

        /// <summary>Encrypted with BlowfishSimple("SpamCenter")</summary>
        [ConfigurationProperty("password")]
        public string Password { get { return (string)this["password"]; } set { this["password"] = value; } }
    }

    /// <summary>
    /// Section pop3Servers of the agent's exe.config: &lt;pop3Servers&gt;&lt;add serverName=... /&gt;&lt;/pop3Servers&gt;
    /// </summary>
    public sealed class Pop3ServersConfigSection : ConfigurationSection
    {
        [ConfigurationProperty("", IsDefaultCollection = true)]
        public ServersCollection ServerItems { get { return (ServersCollection)base[""]; } }
    }
}
