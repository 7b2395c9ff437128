// STAND-IN for the native engine CSComObject.dll (see SnapshotManager.cs): where it keeps its
// profile, policy documents and snapshot list, and how it reads this machine's registry and folders.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Xml;
using System.Xml.Linq;
using Microsoft.Win32;
using CSCOMOBJECTLib;

namespace CSComObject
{
    /// <summary>The engine's files in its data folder, and live capture of elements.</summary>
    internal static class Store
    {
        public const string LiveSystemName = "Current System";
        public static readonly string[] PolicyDocNames = { "Custom Policy", "Default Policy" };

        /// <summary>CSCOMOBJECT_DATA, else a CSComObject folder under the local application data.</summary>
        public static string DataFolder
        {
            get
            {
                string folder = Environment.GetEnvironmentVariable("CSCOMOBJECT_DATA");
                if (string.IsNullOrEmpty(folder))
                {
                    folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "CSComObject");
                }
                Directory.CreateDirectory(folder);
                return folder;
            }
        }

        /// <summary>A path handed in by the program, with backslashes, as this host spells it.</summary>
        public static string HostPath(string path)
        {
            return path.Replace('\\', Path.DirectorySeparatorChar);
        }

        /// <summary>Saves an attributes-only document without a declaration, creating its folder.</summary>
        public static void Save(XElement root, string path)
        {
            path = HostPath(path);
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(path)));
            var settings = new XmlWriterSettings { OmitXmlDeclaration = true, Indent = true };
            using (XmlWriter writer = XmlWriter.Create(path, settings))
            {
                root.Save(writer);
            }
        }

        static XElement LoadOrNew(string file, string rootName)
        {
            return File.Exists(file) ? XElement.Load(file) : new XElement(rootName);
        }

        // ---- profile

        static string ProfileFile { get { return Path.Combine(DataFolder, "Profile.xml"); } }

        public static object GetProfile(string name)
        {
            XAttribute a = LoadOrNew(ProfileFile, "Profile").Attribute(name);
            switch (name)
            {
                case "MaxShaphots":
                    return a == null ? 10 : int.Parse(a.Value, CultureInfo.InvariantCulture);
                case "DefStoreLocation":
                    return a == null ? Path.Combine(DataFolder, "Snapshots") : a.Value;
                case "DefPlicyDoc":
                    return a == null ? PolicyDocNames[0] : a.Value;
                default:
                    return a == null ? "" : a.Value;
            }
        }

        public static void SetProfile(string name, object value)
        {
            XElement profile = LoadOrNew(ProfileFile, "Profile");
            profile.SetAttributeValue(name, Convert.ToString(value, CultureInfo.InvariantCulture));
            Save(profile, ProfileFile);
        }

        // ---- policy documents: <Policy><Element group=".." name=".." NoSubFolder=".."><Filter name=".."/></Element></Policy>

        static string PolicyFile(string doc) { return Path.Combine(DataFolder, doc + ".policy.xml"); }

        public static XElement LoadPolicy(string doc)
        {
            string file = PolicyFile(doc);
            if (File.Exists(file))
            {
                return XElement.Load(file);
            }
            var policy = new XElement("Policy", PolicyElement(ElementGroupTypeEnum.Reginfo, @"HKEY_CURRENT_USER\Software", 0));
            if (doc == PolicyDocNames[1])
            {
                policy.Add(PolicyElement(ElementGroupTypeEnum.Dirinfo, Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), 1));
            }
            return policy;
        }

        public static void SavePolicy(string doc, XElement policy)
        {
            Save(policy, PolicyFile(doc));
        }

        public static XElement PolicyElement(ElementGroupTypeEnum group, string name, int noSubFolder)
        {
            return new XElement("Element", new XAttribute("group", (int)group), new XAttribute("name", name), new XAttribute("NoSubFolder", noSubFolder));
        }

        public static IEnumerable<XElement> PolicyElements(XElement policy, int group)
        {
            return policy.Elements("Element").Where(e => (int)e.Attribute("group") == group);
        }

        public static XElement FindPolicyElement(string doc, XElement policy, int group, string name)
        {
            XElement element = PolicyElements(policy, group).FirstOrDefault(e => (string)e.Attribute("name") == name);
            if (element == null)
            {
                throw new ArgumentException("The policy " + doc + " has no element " + name + ".");
            }
            return element;
        }

        // ---- snapshot list: <Snapshots><Snapshot name=".." index=".."/></Snapshots>, newest first

        static string ListFile { get { return Path.Combine(DataFolder, "Snapshots.xml"); } }

        public static XElement LoadList()
        {
            return LoadOrNew(ListFile, "Snapshots");
        }

        public static void SaveList(XElement list)
        {
            Save(list, ListFile);
        }

        /// <summary>The index file of a listed snapshot, or null.</summary>
        public static string IndexOf(string name)
        {
            XElement entry = LoadList().Elements().FirstOrDefault(e => (string)e.Attribute("name") == name);
            return entry == null ? null : (string)entry.Attribute("index");
        }

        // ---- live data

        static readonly Dictionary<string, RegistryKey> Hives = new Dictionary<string, RegistryKey>(StringComparer.OrdinalIgnoreCase)
        {
            { "HKEY_CURRENT_USER", Registry.CurrentUser },
            { "HKEY_LOCAL_MACHINE", Registry.LocalMachine },
            { "HKEY_CLASSES_ROOT", Registry.ClassesRoot },
            { "HKEY_USERS", Registry.Users },
            { "HKEY_CURRENT_CONFIG", Registry.CurrentConfig },
        };

        /// <summary>Opens HIVE\path; null when it does not exist.</summary>
        public static RegistryKey OpenKey(string fullPath, bool writable)
        {
            string[] parts = fullPath.Split(new[] { '\\' }, 2);
            RegistryKey hive;
            if (!Hives.TryGetValue(parts[0], out hive))
            {
                throw new ArgumentException("Unknown registry hive in " + fullPath + ".");
            }
            if (parts.Length == 1 || parts[1] == "")
            {
                return hive;
            }
            return writable ? hive.CreateSubKey(parts[1]) : hive.OpenSubKey(parts[1]);
        }

        /// <summary>The live data of an element: its key or folder tree.</summary>
        public static XElement Capture(ElementGroupTypeEnum group, string name, bool noSubFolder, string[] filters)
        {
            if (group == ElementGroupTypeEnum.Dirinfo)
            {
                return CaptureFolder(HostPath(name), name, noSubFolder, filters);
            }
            using (RegistryKey key = OpenKey(name, false))
            {
                return key == null ? new XElement("Key", new XAttribute("name", name), new XElement("PermissionList")) : CaptureKey(key, name);
            }
        }

        static XElement CaptureKey(RegistryKey key, string label)
        {
            var node = new XElement("Key", new XAttribute("name", label));
            string[] names = key.GetValueNames();
            if (names.Length > 0)
            {
                node.Add(new XElement("ValueSet", names.OrderBy(n => n, StringComparer.Ordinal).Select(n => ValueNode(key, n))));
            }
            node.Add(new XElement("PermissionList"));
            foreach (string sub in key.GetSubKeyNames().OrderBy(n => n, StringComparer.Ordinal))
            {
                using (RegistryKey subKey = key.OpenSubKey(sub))
                {
                    if (subKey != null)
                    {
                        node.Add(CaptureKey(subKey, sub));
                    }
                }
            }
            return node;
        }

        /// <summary>A value as name, data and kind; binary data in hex, strings of a multi-string one per line.</summary>
        static XElement ValueNode(RegistryKey key, string name)
        {
            object value = key.GetValue(name, null, RegistryValueOptions.DoNotExpandEnvironmentNames);
            RegistryValueKind kind = key.GetValueKind(name);
            string data;
            if (value is byte[])
            {
                data = BitConverter.ToString((byte[])value).Replace("-", "");
            }
            else if (value is string[])
            {
                data = string.Join("\n", (string[])value);
            }
            else
            {
                data = Convert.ToString(value, CultureInfo.InvariantCulture);
            }
            return new XElement("Value", new XAttribute("name", name), new XAttribute("data", data), new XAttribute("type", kind));
        }

        /// <summary>Writes a value captured by ValueNode back to a key.</summary>
        public static void WriteValue(RegistryKey key, XElement value)
        {
            string data = (string)value.Attribute("data");
            RegistryValueKind kind = (RegistryValueKind)Enum.Parse(typeof(RegistryValueKind), (string)value.Attribute("type") ?? "String");
            object typed;
            switch (kind)
            {
                case RegistryValueKind.DWord: typed = int.Parse(data, CultureInfo.InvariantCulture); break;
                case RegistryValueKind.QWord: typed = long.Parse(data, CultureInfo.InvariantCulture); break;
                case RegistryValueKind.MultiString: typed = data.Split('\n'); break;
                case RegistryValueKind.Binary:
                    typed = Enumerable.Range(0, data.Length / 2).Select(i => Convert.ToByte(data.Substring(i * 2, 2), 16)).ToArray();
                    break;
                default: typed = data; break;
            }
            key.SetValue((string)value.Attribute("name"), typed, kind == RegistryValueKind.Unknown || kind == RegistryValueKind.None ? RegistryValueKind.String : kind);
        }

        static XElement CaptureFolder(string path, string label, bool noSubFolder, string[] filters)
        {
            var node = new XElement("Key", new XAttribute("name", label));
            if (!Directory.Exists(path))
            {
                node.Add(new XElement("PermissionList"));
                return node;
            }
            var files = Directory.GetFiles(path).OrderBy(f => f, StringComparer.Ordinal)
                .Where(f => filters.Length == 0 || filters.Contains(Path.GetExtension(f).TrimStart('.'), StringComparer.OrdinalIgnoreCase))
                .Select(f => new FileInfo(f))
                .Select(f => new XElement("Value", new XAttribute("name", f.Name),
                    new XAttribute("data", f.Length.ToString(CultureInfo.InvariantCulture) + " bytes, " + f.LastWriteTime.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))))
                .ToList();
            if (files.Count > 0)
            {
                node.Add(new XElement("ValueSet", files));
            }
            node.Add(new XElement("PermissionList"));
            if (!noSubFolder)
            {
                foreach (string sub in Directory.GetDirectories(path).OrderBy(d => d, StringComparer.Ordinal))
                {
                    node.Add(CaptureFolder(sub, Path.GetFileName(sub), false, filters));
                }
            }
            return node;
        }

        // ---- difference

        /// <summary>
        /// Adds to result the keys and values that differ between the two key trees (the same key
        /// on both sides); returns true when there is any difference.
        /// </summary>
        public static bool Compare(XElement baseKey, XElement otherKey, XElement result)
        {
            bool found = false;
            var baseValues = Values(baseKey);
            var otherValues = Values(otherKey);
            foreach (var pair in baseValues)
            {
                string otherData;
                if (!otherValues.TryGetValue(pair.Key, out otherData))
                {
                    result.Add(new XElement("Value", new XAttribute("name", pair.Key), new XAttribute("status", "removed"), new XAttribute("data", pair.Value)));
                    found = true;
                }
                else if (otherData != pair.Value)
                {
                    result.Add(new XElement("Value", new XAttribute("name", pair.Key), new XAttribute("status", "changed"), new XAttribute("data", otherData), new XAttribute("olddata", pair.Value)));
                    found = true;
                }
            }
            foreach (var pair in otherValues.Where(p => !baseValues.ContainsKey(p.Key)))
            {
                result.Add(new XElement("Value", new XAttribute("name", pair.Key), new XAttribute("status", "added"), new XAttribute("data", pair.Value)));
                found = true;
            }
            var baseSubs = baseKey.Elements("Key").ToDictionary(k => (string)k.Attribute("name"));
            var otherSubs = otherKey.Elements("Key").ToDictionary(k => (string)k.Attribute("name"));
            foreach (var pair in baseSubs)
            {
                XElement otherSub;
                if (!otherSubs.TryGetValue(pair.Key, out otherSub))
                {
                    result.Add(new XElement("Key", new XAttribute("name", pair.Key), new XAttribute("status", "removed")));
                    found = true;
                    continue;
                }
                var subResult = new XElement("Key", new XAttribute("name", pair.Key));
                if (Compare(pair.Value, otherSub, subResult))
                {
                    result.Add(subResult);
                    found = true;
                }
            }
            foreach (var pair in otherSubs.Where(p => !baseSubs.ContainsKey(p.Key)))
            {
                result.Add(new XElement("Key", new XAttribute("name", pair.Key), new XAttribute("status", "added")));
                found = true;
            }
            return found;
        }

        static Dictionary<string, string> Values(XElement key)
        {
            return key.Elements("ValueSet").Elements("Value").ToDictionary(v => (string)v.Attribute("name"), v => (string)v.Attribute("data"));
        }
    }
}
