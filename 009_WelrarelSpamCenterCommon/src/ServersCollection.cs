/*
 * Holds ServerElement configuration entries from a .NET configuration section, keyed by each
 * element's ServerName. The configuration system builds entries through CreateNewElement and keys
 * them through GetElementKey; callers then read by position or name, add, remove, or check for a
 * name.
 */
#region namespaces

using System.Configuration;

#endregion

namespace Welrarel.SpamCenter.Common
{
    /// <summary>
    /// Коллекция элементов конфигурации серверов, ключ - имя сервера
    /// </summary>
    [ConfigurationCollection(typeof(ServerElement))]
    public sealed class ServersCollection: ConfigurationElementCollection
    {
        protected override ConfigurationElement CreateNewElement()
        {
            return new ServerElement();
        }

        protected override object GetElementKey(ConfigurationElement element)
        {
            return (((ServerElement)element).ServerName);
        }

        public ServerElement this[int idx]
        {
            get
            {
                return (ServerElement)BaseGet(idx);
            }
        }
        public ServerElement this[string serverName]
        {
            get
            {
                // Returns null when no element has this name.
                return (ServerElement)BaseGet(serverName);
            }
        }

        public void AddNewElement(ServerElement Element)
        {
            // Passing true makes a duplicate ServerName throw instead of replacing the existing
            // entry.
            BaseAdd(Element, true);
        }
        public void RemoveElement(ServerElement Element)
        {
            // A null element is silently ignored.
            if (Element != null)
                BaseRemove(Element.ServerName);
        }

        public bool ContainsKey(string key)
        {
            bool ValueFound = false;
            object[] Keys = BaseGetAllKeys();
            foreach (object x in Keys)
            {
                // String equality is ordinal, so "Mail" does not match "mail".
                if ((string)x == key)
                {
                    ValueFound = true;
                    break;
                }
            }
            return ValueFound;
        }
    }
}
