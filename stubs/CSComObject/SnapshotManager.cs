// STAND-IN for the native COM engine CSComObject.dll, which cannot be had here (and there is no
// COM). It implements the interop interfaces of CSCOMOBJECTLib for what ConfigSafe calls, on
// this machine's own data: the registry as Mono keeps it and the folders named in the policies.
// Its files live in the folder named by CSCOMOBJECT_DATA, else CSComObject under the local
// application data. Members that ConfigSafe never calls throw NotSupportedException.
using System;
using System.Diagnostics;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Xml.Linq;
using Microsoft.Win32;
using CSCOMOBJECTLib;

namespace CSComObject
{
    /// <summary>The snapshot manager that ConfigSafe makes with CreateObject("CSComObject.SnapshotManager").</summary>
    [ProgId("CSComObject.SnapshotManager")]
    public class SnapshotManager : CSCOMOBJECTLib.SnapshotManager
    {
#pragma warning disable 67
        public event _ICSEvents_ProcessStartEventHandler ProcessStart;
        public event _ICSEvents_SetProgressEventHandler SetProgress;
        public event _ICSEvents_ProcessStopEventHandler ProcessStop;
#pragma warning restore 67

        #region Snapshots

        /// <summary>
        /// Captures every element of the policy document into location\name: one data file per
        /// element and the index file Snapshot.xml. The new snapshot comes first in the list, and
        /// the oldest ones go beyond MaxShaphots.
        /// </summary>
        public void CreateSnapshot(string pName, string pLocation, string pPolicyDoc, ushort bRestorePoint)
        {
            if (Store.IndexOf(pName) != null)
            {
                DeleteSnapshot(pName);
            }
            string folder = Path.Combine(Store.HostPath(pLocation), pName);
            var index = new XElement("Snapshot",
                new XAttribute("name", pName),
                new XAttribute("CreationTime", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)),
                new XAttribute("RestoreTime", ""),
                new XAttribute("Location", folder),
                new XAttribute("Description", pPolicyDoc));
            var live = new SnapshotObject(null);
            int n = 0;
            foreach (XElement definition in Store.LoadPolicy(pPolicyDoc).Elements("Element"))
            {
                var element = new XElement(definition);
                string file = "Element" + (++n) + ".xml";
                element.SetAttributeValue("file", file);
                var group = (ElementGroupTypeEnum)(int)definition.Attribute("group");
                Store.Save(new ElementObject(live, group, definition).LiveData(), Path.Combine(folder, file));
                index.Add(element);
            }
            string indexFile = Path.Combine(folder, "Snapshot.xml");
            Store.Save(index, indexFile);

            XElement list = Store.LoadList();
            list.AddFirst(new XElement("Snapshot", new XAttribute("name", pName), new XAttribute("index", indexFile)));
            Store.SaveList(list);
            int max = Convert.ToInt32(GetProfileProperty("MaxShaphots"), CultureInfo.InvariantCulture);
            foreach (XElement old in list.Elements().Skip(Math.Max(max, 1)).ToList())
            {
                DeleteSnapshot((string)old.Attribute("name"));
            }
        }

        /// <summary>Nothing is held open, so there is nothing to let go.</summary>
        public void CloseSnapshot(string pName)
        {
        }

        /// <summary>Removes the snapshot from the list and deletes its folder.</summary>
        public void DeleteSnapshot(string Name)
        {
            XElement list = Store.LoadList();
            XElement entry = list.Elements().FirstOrDefault(e => (string)e.Attribute("name") == Name);
            if (entry == null)
            {
                throw new ArgumentException("There is no snapshot " + Name + ".");
            }
            entry.Remove();
            Store.SaveList(list);
            string folder = Path.GetDirectoryName((string)entry.Attribute("index"));
            if (Directory.Exists(folder))
            {
                Directory.Delete(folder, true);
            }
        }

        /// <summary>
        /// Writes the snapshot's registry values back: keys and values that are missing or changed
        /// are set again. Folder data holds no file contents, so files are not restored.
        /// </summary>
        public void RestoreSnapshot(string Name)
        {
            string indexFile = Store.IndexOf(Name);
            if (indexFile == null)
            {
                throw new ArgumentException("There is no snapshot " + Name + ".");
            }
            var snapshot = new SnapshotObject(indexFile);
            foreach (ElementGroupTypeEnum group in new[] { ElementGroupTypeEnum.QuickWatch, ElementGroupTypeEnum.Reginfo })
            {
                var elements = new ElementGroupObject(snapshot, group);
                for (int i = 0; i < elements.GetElementCount(); i++)
                {
                    XElement data = ((ElementObject)elements.CreateElementInstanceByIdx(i)).SnapshotData();
                    RestoreKey(elements.GetElementName(i), data);
                }
            }
            snapshot.Index.SetAttributeValue("RestoreTime", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture));
            Store.Save(snapshot.Index, indexFile);
        }

        static void RestoreKey(string path, XElement data)
        {
            using (RegistryKey key = Store.OpenKey(path, true))
            {
                foreach (XElement value in data.Elements("ValueSet").Elements("Value"))
                {
                    object now = key.GetValue((string)value.Attribute("name"));
                    if (now == null || Convert.ToString(now, CultureInfo.InvariantCulture) != (string)value.Attribute("data"))
                    {
                        Store.WriteValue(key, value);
                    }
                }
            }
            foreach (XElement sub in data.Elements("Key"))
            {
                RestoreKey(path + "\\" + (string)sub.Attribute("name"), sub);
            }
        }

        /// <summary>The live system and then the snapshots, newest first.</summary>
        public int GetSnapshotCount()
        {
            return 1 + Store.LoadList().Elements().Count();
        }

        public object GetSnapshotName(int Index)
        {
            return Index == 0 ? Store.LiveSystemName : (string)Store.LoadList().Elements().ElementAt(Index - 1).Attribute("name");
        }

        /// <summary>The name at Index when it stands before Name (it is newer), else "null".</summary>
        public object GetSnapshotAfter(int Index, string Name)
        {
            int position = -1;
            for (int i = 0; i < GetSnapshotCount(); i++)
            {
                if ((string)GetSnapshotName(i) == Name)
                {
                    position = i;
                    break;
                }
            }
            return Index < position ? GetSnapshotName(Index) : "null";
        }

        /// <summary>Opens a snapshot by its name or by the path of its index file, or the live system.</summary>
        public object CreateSnapshotInstance(string Name, short Lock)
        {
            if (Name == Store.LiveSystemName)
            {
                return new SnapshotObject(null);
            }
            string indexFile = Store.IndexOf(Name);
            if (indexFile == null && File.Exists(Store.HostPath(Name)))
            {
                indexFile = Store.HostPath(Name);
            }
            if (indexFile == null)
            {
                throw new ArgumentException("There is no snapshot " + Name + ".");
            }
            return new SnapshotObject(indexFile);
        }

        /// <summary>CreationTime, RestoreTime, Location or Description; the live system has CreationTime "0".</summary>
        public object GetSnapshotProperty(string SnapshotName, string Name)
        {
            if (SnapshotName == Store.LiveSystemName)
            {
                return Name == "CreationTime" ? "0" : "";
            }
            return (string)((SnapshotObject)CreateSnapshotInstance(SnapshotName, 0)).Index.Attribute(Name) ?? "";
        }

        #endregion

        #region Profile and policy documents

        public object GetProfileProperty(string Name)
        {
            return Store.GetProfile(Name);
        }

        public void SetProfileProperty(string Name, object Value)
        {
            Store.SetProfile(Name, Value);
        }

        public void SetInstallPath(ushort SetPermission, string InstallPath)
        {
            Store.SetProfile("InstallPath", InstallPath);
        }

        public int GetPolicyDocCount()
        {
            return Store.PolicyDocNames.Length;
        }

        public int GetPolicyElementCount(string PoliyDocName, int GroupIdx)
        {
            return Store.PolicyElements(Store.LoadPolicy(PoliyDocName), GroupIdx).Count();
        }

        public string GetPolicyElementName(string PoliyDocName, int GroupIdx, int ElementIndex)
        {
            return (string)Store.PolicyElements(Store.LoadPolicy(PoliyDocName), GroupIdx).ElementAt(ElementIndex).Attribute("name");
        }

        public object GetPolicyElementProperty(string PolicyDocName, int GroupIdx, string ElementName, string Name)
        {
            XElement element = Store.FindPolicyElement(PolicyDocName, Store.LoadPolicy(PolicyDocName), GroupIdx, ElementName);
            return (int?)element.Attribute(Name) ?? 0;
        }

        public void SetPolicyElementProperty(string PoliyDocName, int GroupIdx, string ElementName, string Name, object Value)
        {
            XElement policy = Store.LoadPolicy(PoliyDocName);
            Store.FindPolicyElement(PoliyDocName, policy, GroupIdx, ElementName).SetAttributeValue(Name, Convert.ToInt32(Value, CultureInfo.InvariantCulture));
            Store.SavePolicy(PoliyDocName, policy);
        }

        public void AddPolicyElement(string PoliyDocName, int GroupIdx, string ElementName)
        {
            XElement policy = Store.LoadPolicy(PoliyDocName);
            if (!Store.PolicyElements(policy, GroupIdx).Any(e => (string)e.Attribute("name") == ElementName))
            {
                policy.Add(Store.PolicyElement((ElementGroupTypeEnum)GroupIdx, ElementName, 0));
                Store.SavePolicy(PoliyDocName, policy);
            }
        }

        /// <summary>Removes every element of the group.</summary>
        public void DeletePolicyElements(string PoliyDocName, int GroupIdx)
        {
            XElement policy = Store.LoadPolicy(PoliyDocName);
            Store.PolicyElements(policy, GroupIdx).ToList().ForEach(e => e.Remove());
            Store.SavePolicy(PoliyDocName, policy);
        }

        public int GetPolicyElementFilterCount(string PoliyDocName, int GroupIdx, string ElementName)
        {
            return Store.FindPolicyElement(PoliyDocName, Store.LoadPolicy(PoliyDocName), GroupIdx, ElementName).Elements("Filter").Count();
        }

        public string GetPolicyElementFilterName(string PoliyDocName, int GroupIdx, string ElementName, int FilterIndex)
        {
            return (string)Store.FindPolicyElement(PoliyDocName, Store.LoadPolicy(PoliyDocName), GroupIdx, ElementName).Elements("Filter").ElementAt(FilterIndex).Attribute("name");
        }

        /// <summary>A file extension, without its dot.</summary>
        public void AddPolicyElementFilter(string PoliyDocName, int GroupIdx, string ElementName, string FilterName)
        {
            XElement policy = Store.LoadPolicy(PoliyDocName);
            Store.FindPolicyElement(PoliyDocName, policy, GroupIdx, ElementName).Add(new XElement("Filter", new XAttribute("name", FilterName)));
            Store.SavePolicy(PoliyDocName, policy);
        }

        #endregion

        #region Machine

        /// <summary>Hands the file to xdg-open where the machine has it, else does nothing.</summary>
        public void FileExecute(string FileName)
        {
            string opener = (Environment.GetEnvironmentVariable("PATH") ?? "").Split(Path.PathSeparator)
                .Select(p => Path.Combine(p, "xdg-open")).FirstOrDefault(File.Exists);
            if (opener != null)
            {
                Process.Start(new ProcessStartInfo(opener, "\"" + Store.HostPath(FileName) + "\"") { UseShellExecute = false });
            }
        }

        public void Execute(string ProgramName)
        {
            FileExecute(ProgramName);
        }

        /// <summary>This library's own folder, ending with a separator.</summary>
        public string GetModulePath(string ModuleName)
        {
            return Path.GetDirectoryName(typeof(SnapshotManager).Assembly.Location) + Path.DirectorySeparatorChar;
        }

        public string GetDataFolder()
        {
            return Store.DataFolder;
        }

        public string GetRestoreFolder()
        {
            string folder = Path.Combine(Store.DataFolder, "Restore");
            Directory.CreateDirectory(folder);
            return folder;
        }

        /// <summary>System Restore is a Windows service this host lacks.</summary>
        public object IsSystemRestoreEnabled()
        {
            return false;
        }

        public object FindProcess(string FileName)
        {
            return Process.GetProcessesByName(Path.GetFileNameWithoutExtension(FileName)).Length > 0;
        }

        /// <summary>A name not yet taken in that folder, such as Folder\Diff0001.XML.</summary>
        public string GetUniqueFileName(string FileExt, string FilePath)
        {
            for (int i = 1; ; i++)
            {
                string name = FilePath + "\\Diff" + i.ToString("0000", CultureInfo.InvariantCulture) + "." + FileExt;
                if (!File.Exists(Store.HostPath(name)))
                {
                    return name;
                }
            }
        }

        #endregion

        #region Not called by ConfigSafe

        public void PerformSnapshot(string pName, ushort bRestorePoint, ushort uCertify) { throw new NotSupportedException(); }
        public void ExportSnapshot(string Name, string Location, short RemoveOrg) { throw new NotSupportedException(); }
        public void ImportSnapshot(string Name, string From, string To) { throw new NotSupportedException(); }
        public void ArchiveSnapshot(string Name, string Location, ushort Export) { throw new NotSupportedException(); }
        public void RestoreArchivedSnapshot(string Name, string ArchiveFile, string Location) { throw new NotSupportedException(); }
        public SnapshotStateEnum GetSnapshotState(string Name) { throw new NotSupportedException(); }
        public void SetSnapshotProperty(string SnapshotName, string Name, object Value) { throw new NotSupportedException(); }
        public void CreatePolicyDoc(string Name, string Location) { throw new NotSupportedException(); }
        public void DeletePolicyDoc(string Name) { throw new NotSupportedException(); }
        public string GetPolicyDocName(int Index) { throw new NotSupportedException(); }
        public object CreatePolicyInstance(string Name) { throw new NotSupportedException(); }
        public void DeletePolicyElement(string PoliyDocName, int GroupIdx, string ElementName) { throw new NotSupportedException(); }
        public void DeletePolicyElementFilters(string PoliyDocName, int GroupIdx, string ElementName) { throw new NotSupportedException(); }
        public void DeletePolicyElementFilter(string PoliyDocName, int GroupIdx, string ElementName, string FilterName) { throw new NotSupportedException(); }
        public void EventMonitorStart() { throw new NotSupportedException(); }
        public void EventMonitorEnd() { throw new NotSupportedException(); }
        public string GetUserName() { throw new NotSupportedException(); }
        public string GetComputerName() { throw new NotSupportedException(); }
        public void SetRegKeyPermissions(RegKeyRermissionEnum Permissions) { throw new NotSupportedException(); }
        public object ValidateActivation(ushort uProgramType) { throw new NotSupportedException(); }

        #endregion
    }
}
