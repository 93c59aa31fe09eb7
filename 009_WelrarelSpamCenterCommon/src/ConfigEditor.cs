using System.Xml;

namespace Welrarel.SpamCenter.Common
{
    /// <summary>
    /// Reads and writes the &lt;add key=... value=.../&gt; entries of the appSettings in a config file
    /// (a whole exe.config or a file whose root is appSettings). An item is the entry's value attribute.
    /// </summary>
    public class ConfigEditor
    {
        private readonly string _path;
        private readonly XmlDocument _doc = new XmlDocument();

        public ConfigEditor(string path)
        {
            _path = path;
            _doc.Load(path);
        }

        public XmlAttribute this[string key]
        {
            get { return (XmlAttribute)_doc.SelectSingleNode("//appSettings/add[@key='" + key + "']/@value"); }
        }

        public bool Exists(string key)
        {
            return this[key] != null;
        }

        public void Save()
        {
            _doc.Save(_path);
        }
    }
}
