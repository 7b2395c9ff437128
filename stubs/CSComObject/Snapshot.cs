// STAND-IN for the native engine CSComObject.dll (see SnapshotManager.cs): an opened snapshot, its
// element groups and their elements. The live system is a snapshot whose data is read when asked.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Xml.Linq;
using CSCOMOBJECTLib;

namespace CSComObject
{
    /// <summary>A snapshot opened by CreateSnapshotInstance: a stored one by its index file, or the live system.</summary>
    internal class SnapshotObject : Snapshot
    {
        /// <summary>Null for the live system.</summary>
        public readonly string IndexFile;
        public readonly XElement Index;

        public SnapshotObject(string indexFile)
        {
            IndexFile = indexFile;
            if (indexFile == null)
            {
                Index = new XElement("Snapshot", new XAttribute("name", Store.LiveSystemName),
                    Store.LoadPolicy((string)Store.GetProfile("DefPlicyDoc")).Elements("Element"));
            }
            else
            {
                Index = XElement.Load(indexFile);
            }
        }

        public object CreateElementGroupInstance(ElementGroupTypeEnum GroupType)
        {
            return new ElementGroupObject(this, GroupType);
        }
    }

    /// <summary>The elements of one group of a snapshot.</summary>
    internal class ElementGroupObject : ElementGroup
    {
        readonly SnapshotObject snapshot;
        readonly ElementGroupTypeEnum type;
        readonly List<XElement> elements;

        public ElementGroupObject(SnapshotObject snapshot, ElementGroupTypeEnum type)
        {
            this.snapshot = snapshot;
            this.type = type;
            elements = Store.PolicyElements(snapshot.Index, (int)type).ToList();
        }

        public string GetName()
        {
            switch (type)
            {
                case ElementGroupTypeEnum.QuickWatch: return "QuickWatch";
                case ElementGroupTypeEnum.Dirinfo: return "Files and Folders";
                case ElementGroupTypeEnum.Reginfo: return "Registry";
                default: return type.ToString();
            }
        }

        public int GetElementCount()
        {
            return elements.Count;
        }

        public string GetElementName(int Index)
        {
            return (string)elements[Index].Attribute("name");
        }

        public object CreateElementInstance(string Name)
        {
            throw new NotSupportedException();
        }

        public object CreateElementInstanceByIdx(int Index)
        {
            return new ElementObject(snapshot, type, elements[Index]);
        }
    }

    /// <summary>One element (a registry key or a folder) of a snapshot.</summary>
    internal class ElementObject : Element
    {
        readonly SnapshotObject snapshot;
        readonly ElementGroupTypeEnum type;
        readonly XElement definition;

        public ElementObject(SnapshotObject snapshot, ElementGroupTypeEnum type, XElement definition)
        {
            this.snapshot = snapshot;
            this.type = type;
            this.definition = definition;
        }

        string Name { get { return (string)definition.Attribute("name"); } }

        /// <summary>The element's data as it is on the machine now.</summary>
        public XElement LiveData()
        {
            string[] filters = definition.Elements("Filter").Select(f => (string)f.Attribute("name")).ToArray();
            return Store.Capture(type, Name, (int)definition.Attribute("NoSubFolder") != 0, filters);
        }

        /// <summary>The element's data in its snapshot; for the live system, the live data.</summary>
        public XElement SnapshotData()
        {
            return snapshot.IndexFile == null ? LiveData() : XElement.Load(GetDataFile());
        }

        public string GetDataFile()
        {
            if (snapshot.IndexFile == null)
            {
                throw new NotSupportedException("The live system keeps no data file.");
            }
            return Path.Combine(Path.GetDirectoryName(snapshot.IndexFile), (string)definition.Attribute("file"));
        }

        public void SaveTextData(ElementDataTypeEnum DataType, ElementTextTypeEnum TextType, string SectionName, string Location, string FileName)
        {
            XElement data = DataType == ElementDataTypeEnum.Newsysdata ? LiveData() : SnapshotData();
            string target = Path.Combine(Store.HostPath(Location), FileName);
            if (TextType == ElementTextTypeEnum.XMLData)
            {
                Store.Save(data, target);
                return;
            }
            if (TextType != ElementTextTypeEnum.ValueList)
            {
                throw new NotSupportedException();
            }
            string hive = Name.Split('\\')[0];
            string keyPath = SectionName == "" ? hive : hive + "\\" + SectionName;
            XElement key = null;
            if (string.Equals(keyPath, Name, StringComparison.OrdinalIgnoreCase))
            {
                key = data;
            }
            else if (keyPath.StartsWith(Name + "\\", StringComparison.OrdinalIgnoreCase))
            {
                key = data;
                foreach (string part in keyPath.Substring(Name.Length + 1).Split('\\'))
                {
                    key = key == null ? null : key.Elements("Key").FirstOrDefault(k => (string)k.Attribute("name") == part);
                }
            }
            var regKey = new XElement("RegKey", new XAttribute("name", keyPath),
                new XElement("ValueSet", key == null ? null : key.Elements("ValueSet").Elements("Value")),
                new XElement("PermissionList", key == null ? null : key.Elements("PermissionList").Elements()));
            Store.Save(regKey, target);
        }

        /// <summary>
        /// Compares the element's snapshot data with the live system (Newsysdata) or with
        /// UserDataFile, another snapshot's data file, and writes what was added, removed and
        /// changed to ResultDataFile. Returns true when there is a difference.
        /// </summary>
        public object SaveDifference(ElementDataTypeEnum SourceType, ElementDataTypeEnum DestinationType, string UserDataFile, string ResultDataFile)
        {
            XElement baseData = SourceType == ElementDataTypeEnum.Newsysdata ? LiveData() : SnapshotData();
            bool live = DestinationType == ElementDataTypeEnum.Newsysdata || string.IsNullOrEmpty(UserDataFile);
            XElement otherData = live ? LiveData() : XElement.Load(Store.HostPath(UserDataFile));
            var keys = new XElement("Key", new XAttribute("name", Name));
            bool found = Store.Compare(baseData, otherData, keys);
            Store.Save(new XElement("Difference",
                new XAttribute("element", Name),
                new XAttribute("base", (string)snapshot.Index.Attribute("name")),
                new XAttribute("other", live ? Store.LiveSystemName : UserDataFile),
                new XAttribute("found", found),
                keys), ResultDataFile);
            return found;
        }

        public ElementTextTypeEnum GetTextType(ushort uSystem) { throw new NotSupportedException(); }
        public object GetTextData(ElementDataTypeEnum DataType, ElementTextTypeEnum TextType, string SectionName) { throw new NotSupportedException(); }
        public object GetDifference(ElementDataTypeEnum SourceType, ElementDataTypeEnum DestinationType, object Userdata) { throw new NotSupportedException(); }
        public ElementAbilityEnum GetAbility() { throw new NotSupportedException(); }
        public object HasSnapshotData() { throw new NotSupportedException(); }
    }
}
