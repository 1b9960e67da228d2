// Stand-in for Nini.Config: settings sections kept in an XML file (XmlConfigSource) or an INI file (IniConfigSource), read and written back.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml;

namespace Nini.Config
{
    /// <summary>One named section: its keys with their text values, in file order.</summary>
    public class Config
    {
        internal readonly ConfigSourceBase Source;
        internal readonly List<KeyValuePair<string, string>> Items = new List<KeyValuePair<string, string>>();

        internal Config(ConfigSourceBase source, string name) { Source = source; Name = name; }

        public string Name { get; }

        private int IndexOf(string key) => Items.FindIndex(p => string.Equals(p.Key, key, StringComparison.OrdinalIgnoreCase));

        public bool Contains(string key) => IndexOf(key) >= 0;

        public string GetString(string key) { int i = IndexOf(key); return i < 0 ? null : Items[i].Value; }
        public string GetString(string key, string defaultValue) => GetString(key) ?? defaultValue;

        public int GetInt(string key, int defaultValue)
        {
            string v = GetString(key);
            return v == null ? defaultValue : int.Parse(v, CultureInfo.InvariantCulture);
        }

        public double GetDouble(string key, double defaultValue)
        {
            string v = GetString(key);
            return v == null ? defaultValue : double.Parse(v, CultureInfo.InvariantCulture);
        }

        public bool GetBoolean(string key, bool defaultValue)
        {
            string v = GetString(key);
            return v == null ? defaultValue : ToBoolean(key, v);
        }

        private static bool ToBoolean(string key, string v)
        {
            switch ((v ?? "").Trim().ToLowerInvariant())
            {
                case "true": case "1": case "yes": case "on": return true;
                case "false": case "0": case "no": case "off": return false;
                default: throw new ArgumentException("Value of '" + key + "' is not a boolean: " + v);
            }
        }

        public string[] GetKeys() => Items.Select(p => p.Key).ToArray();

        /// <summary>Stores the value as text (numbers in invariant form); a new key goes at the end.</summary>
        public void Set(string key, object value)
        {
            string text = Convert.ToString(value, CultureInfo.InvariantCulture) ?? "";
            int i = IndexOf(key);
            if (i >= 0) Items[i] = new KeyValuePair<string, string>(Items[i].Key, text);
            else Items.Add(new KeyValuePair<string, string>(key, text));
            Source.Configs.Attach(this);
            Source.OnSet(this, key, text);
        }
    }

    /// <summary>The sections of a source, found by name (case-insensitive).</summary>
    public class ConfigCollection : IEnumerable<Config>
    {
        private readonly ConfigSourceBase source;
        private readonly List<Config> list = new List<Config>();

        internal ConfigCollection(ConfigSourceBase source) { this.source = source; }

        /// <summary>A section the file lacks comes back empty, so its keys give the caller's defaults; it joins the source on its first Set.</summary>
        public Config this[string name]
        {
            get
            {
                // Nini's indexer returns null for a section name it does not have, but this stub
                // never returns null, so a caller's null check before adding a section never fires
                // and the empty section is only kept once something is set in it.
                Config c = list.FirstOrDefault(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
                return c ?? new Config(source, name);
            }
        }

        internal void Attach(Config c)
        {
            if (!list.Contains(c)) list.Add(c);
        }

        public IEnumerator<Config> GetEnumerator() => list.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public abstract class ConfigSourceBase
    {
        protected ConfigSourceBase() { Configs = new ConfigCollection(this); }

        public ConfigCollection Configs { get; }

        internal virtual void OnSet(Config config, string key, string value) { }

        public abstract void Save();
    }

    /// <summary>
    /// Settings in an XML file of the form
    /// &lt;Nini&gt;&lt;Section Name="..."&gt;&lt;Key Name="..." Value="..." /&gt;&lt;/Section&gt;&lt;/Nini&gt;.
    /// A malformed file throws XmlException when loaded.
    /// </summary>
    public class XmlConfigSource : ConfigSourceBase
    {
        public XmlConfigSource(string path)
        {
            SavePath = path;
            var doc = new XmlDocument();
            doc.Load(path);
            foreach (XmlElement section in doc.DocumentElement.SelectNodes("Section"))
            {
                Config c = Configs[section.GetAttribute("Name")];
                Configs.Attach(c);
                foreach (XmlElement key in section.SelectNodes("Key"))
                    c.Items.Add(new KeyValuePair<string, string>(key.GetAttribute("Name"), key.GetAttribute("Value")));
            }
        }

        private string SavePath { get; }

        public override void Save()
        {
            var settings = new XmlWriterSettings { Indent = true, Encoding = new UTF8Encoding(false) };
            using (XmlWriter w = XmlWriter.Create(SavePath, settings))
            {
                w.WriteStartElement("Nini");
                foreach (Config c in Configs)
                {
                    w.WriteStartElement("Section");
                    w.WriteAttributeString("Name", c.Name);
                    foreach (var p in c.Items)
                    {
                        w.WriteStartElement("Key");
                        w.WriteAttributeString("Name", p.Key);
                        w.WriteAttributeString("Value", p.Value);
                        w.WriteEndElement();
                    }
                    w.WriteEndElement();
                }
                w.WriteEndElement();
            }
        }
    }

    /// <summary>
    /// Settings in an INI file ([Section], key=value, ';' or '#' comments). The file's lines are kept
    /// as read, so a save changes only the keys that were set.
    /// </summary>
    public class IniConfigSource : ConfigSourceBase
    {
        private readonly List<string> lines = new List<string>();

        public IniConfigSource(string path)
        {
            SavePath = path;
            lines.AddRange(File.ReadAllLines(path));
            Config current = null;
            foreach (string raw in lines)
            {
                string line = raw.Trim();
                if (line.Length == 0 || line[0] == ';' || line[0] == '#') continue;
                if (line[0] == '[' && line.EndsWith("]"))
                {
                    current = Configs[line.Substring(1, line.Length - 2).Trim()];
                    Configs.Attach(current);
                }
                else if (current != null && line.IndexOf('=') > 0)
                {
                    int eq = line.IndexOf('=');
                    current.Items.Add(new KeyValuePair<string, string>(line.Substring(0, eq).Trim(), line.Substring(eq + 1).Trim()));
                }
            }
        }

        private string SavePath { get; }

        internal override void OnSet(Config config, string key, string value)
        {
            int sectionLine = -1, end = lines.Count;
            for (int i = 0; i < lines.Count; i++)
            {
                string line = lines[i].Trim();
                if (line.StartsWith("[") && line.EndsWith("]"))
                {
                    if (sectionLine >= 0) { end = i; break; }
                    if (string.Equals(line.Substring(1, line.Length - 2).Trim(), config.Name, StringComparison.OrdinalIgnoreCase)) sectionLine = i;
                }
            }
            if (sectionLine < 0)
            {
                lines.Add("[" + config.Name + "]");
                lines.Add(key + "=" + value);
                return;
            }
            for (int i = sectionLine + 1; i < end; i++)
            {
                int eq = lines[i].IndexOf('=');
                string t = lines[i].TrimStart();
                if (eq > 0 && t.Length > 0 && t[0] != ';' && t[0] != '#' &&
                    string.Equals(lines[i].Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase))
                {
                    lines[i] = lines[i].Substring(0, eq + 1) + value;
                    return;
                }
            }
            int at = end;
            while (at > sectionLine + 1 && lines[at - 1].Trim().Length == 0) at--;
            lines.Insert(at, key + "=" + value);
        }

        public override void Save()
        {
            File.WriteAllLines(SavePath, lines);
        }

        public void Save(TextWriter writer)
        {
            foreach (string line in lines) writer.WriteLine(line);
            writer.Flush();
        }
    }
}
