/*
 * Declares the managed side of a native snapshot-manager COM object. ISnapshotManager is a
 * dispatch-only interface covering snapshot lifecycle, snapshot and profile properties, policy
 * documents down to group, element and filter, event monitoring, and environment helpers.
 * SnapshotManager pairs it with the event interface, SnapshotManagerClass is an extern class the
 * runtime backs with the COM object, and SnapshotStateEnum holds the values GetSnapshotState
 * returns. Calls leave managed code as IDispatch invocations by DispId, with strings sent as BSTRs
 * and loose values as VARIANTs. Policy items are addressed by document name, group index, element
 * name and filter name together.
 */
namespace CSCOMOBJECTLib {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The CoClass attribute lets callers write "new SnapshotManager()" even though this is an
    /// interface; the runtime then creates a SnapshotManagerClass instance. The combined interface
    /// gives callers both the method surface and the event surface through one reference.
    /// </summary>
    [System.Runtime.InteropServices.CoClassAttribute(typeof(SnapshotManagerClass))]
    [System.Runtime.InteropServices.GuidAttribute("501A2ACF-14EF-405A-9330-26B0930A1BE2")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface SnapshotManager : ISnapshotManager, _ICSEvents_Event {
    }
    
    /// <summary>
    /// The GUID must match the interface ID in the native type library. If it changes, the cast
    /// from the created COM object to this interface fails at run time, not at compile time.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("501A2ACF-14EF-405A-9330-26B0930A1BE2")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface ISnapshotManager {
        
        /// <summary>
        /// Each BStr parameter is copied into a newly allocated BSTR for the call and freed by the
        /// marshaller afterwards, so the native side must not keep the pointer. A null string is
        /// passed as a null BSTR. How the native code handles a null BSTR is not defined here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void CreateSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pLocation, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pPolicyDoc, [System.Runtime.InteropServices.InAttribute()] ushort bRestorePoint);
        
        /// <summary>
        /// The snapshot is identified by its name alone. No handle or object from CreateSnapshot is
        /// passed, so the caller has to keep the exact name string it used there.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void CloseSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pName);
        
        /// <summary>
        /// bRestorePoint and uCertify are passed as unsigned 16-bit integers, not as bool. Callers
        /// must pass the numeric value the native side expects.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void PerformSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pName, [System.Runtime.InteropServices.InAttribute()] ushort bRestorePoint, [System.Runtime.InteropServices.InAttribute()] ushort uCertify);
        
        /// <summary>
        /// DispId 4 is skipped here because CreateSnapshotInstance, declared further down, uses it.
        /// In a dispatch-only interface the declaration order does not have to follow the DispIds,
        /// and reordering members does not change which native member is called.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        void DeleteSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// RemoveOrg is a signed 16-bit value, unlike the unsigned flags used by CreateSnapshot and
        /// PerformSnapshot. Keep the type as declared, because the dispatch call packs the argument
        /// by this type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        void ExportSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Location, [System.Runtime.InteropServices.InAttribute()] short RemoveOrg);
        
        /// <summary>
        /// Like DeleteSnapshot, this names the snapshot with a single BSTR and returns nothing. A
        /// failure the native side reports comes back as a failed HRESULT, which the runtime raises
        /// as an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        void RestoreSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// From and To are separate BSTRs passed by position under the DispId. Swapping these two
        /// parameters in the declaration would swap what the native side receives, with no
        /// compile-time or run-time error to show it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        void ImportSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string From, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string To);
        
        /// <summary>
        /// Export is an unsigned 16-bit value, like bRestorePoint. A C# bool does not convert
        /// implicitly to ushort, so a caller has to write the number, for example 1 or 0.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        void ArchiveSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Location, [System.Runtime.InteropServices.InAttribute()] ushort Export);
        
        /// <summary>
        /// The three BSTRs come in the order snapshot name, archive file, target location. Location
        /// comes last here but second in ArchiveSnapshot and ExportSnapshot, so an argument order
        /// cannot be copied from one of these calls to another.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        void RestoreArchivedSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ArchiveFile, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Location);
        
        /// <summary>
        /// DispIds in this interface are not sequential, and their gaps and jumps come from the
        /// type library. New members need a DispId that is not already used here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        int GetSnapshotCount();
        
        /// <summary>
        /// UnmanagedType.Struct on a return value means a VARIANT. The caller gets a boxed object
        /// whose runtime type depends on what the native side put in the VARIANT, so it must be
        /// cast or checked. This differs from GetPolicyDocName, which returns a plain string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetSnapshotName([System.Runtime.InteropServices.InAttribute()] int Index);
        
        /// <summary>
        /// Like GetSnapshotName, this returns a VARIANT, so the result is an object that the caller
        /// has to inspect before use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetSnapshotAfter([System.Runtime.InteropServices.InAttribute()] int Index, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The return value is mapped onto SnapshotStateEnum. A number the native side returns that
        /// is not one of the named members still arrives as an enum value and is not rejected.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.SnapshotStateEnum")]
        SnapshotStateEnum GetSnapshotState([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The IDispatch return gives a late-bound COM object wrapped in a runtime callable
        /// wrapper. Its members can only be reached through dynamic or reflection calls, since no
        /// managed interface for it is declared here. The native object lives until that wrapper is
        /// released.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object CreateSnapshotInstance([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] short Lock);
        
        /// <summary>
        /// Property values come back as VARIANTs, so one method serves properties of any type. The
        /// caller decides the expected type per property name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetSnapshotProperty([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SnapshotName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Value is marshalled as a VARIANT, so the boxed managed type picks the VARIANT type the
        /// native side receives. For example, an int arrives as a 4-byte integer VARIANT and a
        /// string arrives as a BSTR VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        void SetSnapshotProperty([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SnapshotName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Value);
        
        /// <summary>
        /// Unlike GetSnapshotProperty this takes no snapshot name, so the value it reads is not
        /// tied to one snapshot. The VARIANT result is boxed the same way as with the other
        /// property getters.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetProfileProperty([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// This is the write side of GetProfileProperty and uses the same Name key. Passing null
        /// for Value marshals as an empty VARIANT, not as a null string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        void SetProfileProperty([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Value);
        
        /// <summary>
        /// CreatePolicyDoc takes a name and a location, while the later document calls take only
        /// the name. The name is therefore the key those calls use to reach the document.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        void CreatePolicyDoc([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Location);
        
        /// <summary>
        /// Only the name is passed, so a name read through GetPolicyDocCount and GetPolicyDocName
        /// can be handed here directly.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        void DeletePolicyDoc([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The count and the index-based name getter form an enumeration pair. An index is only
        /// meaningful against a count read earlier, and adding or deleting documents between the
        /// two calls can shift which name an index returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        int GetPolicyDocCount();
        
        /// <summary>
        /// The marshaller copies the native BSTR into a managed string and frees it, so the caller
        /// has nothing to release afterwards.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetPolicyDocName([System.Runtime.InteropServices.InAttribute()] int Index);
        
        /// <summary>
        /// GroupIdx picks a group inside the named policy document. Element and filter calls all
        /// take the same document name and group index, so they must be given together to reach the
        /// same element.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        void DeletePolicyElements([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx);
        
        /// <summary>
        /// The policy instance is returned as a late-bound IDispatch object, with the same lifetime
        /// and access rules as CreateSnapshotInstance.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object CreatePolicyInstance([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The first parameter here is spelled PolicyDocName, unlike PoliyDocName on the other
        /// policy members. Under IDispatch binding by DispId the parameter name has no effect on
        /// which method is called.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetPolicyElementProperty([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PolicyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The first four arguments address one property as document name, group index, element
        /// name and property name, and the fifth carries the value. The same four must be passed to
        /// GetPolicyElementProperty to read that value back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        void SetPolicyElementProperty([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Value);
        
        /// <summary>
        /// Element count and GetPolicyElementName make up an index enumeration within one document
        /// and group. Indexes stay consistent only while no element is added or deleted in that
        /// group.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        int GetPolicyElementCount([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx);
        
        /// <summary>
        /// ElementIndex picks within the group given by PoliyDocName and GroupIdx. The name
        /// returned is the string that AddPolicyElement, DeletePolicyElement and the filter calls
        /// take as ElementName.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetPolicyElementName([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] int ElementIndex);
        
        /// <summary>
        /// Elements are added by name, not by index, so where the new element lands in the
        /// GetPolicyElementName order is decided on the native side. Read the count again after
        /// adding and before indexing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        void AddPolicyElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        /// <summary>
        /// This removes one named element from one group. DeletePolicyElements takes no element
        /// name, so it addresses the group rather than a single element.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        void DeletePolicyElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        /// <summary>
        /// This takes no filter name, unlike DeletePolicyElementFilter, so it addresses the
        /// element's filters as a set rather than one by name. Read GetPolicyElementFilterCount for
        /// that element again before using any filter index.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        void DeletePolicyElementFilters([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        /// <summary>
        /// Filter count and GetPolicyElementFilterName enumerate the filters of one element.
        /// Filters are reached by document name, group index and element name, so renaming or
        /// deleting the element breaks any stored index.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        int GetPolicyElementFilterCount([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        /// <summary>
        /// FilterIndex is read against a count from GetPolicyElementFilterCount taken with the same
        /// three leading arguments. The name returned is the form that AddPolicyElementFilter and
        /// DeletePolicyElementFilter accept.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetPolicyElementFilterName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [System.Runtime.InteropServices.InAttribute()] int FilterIndex);
        
        /// <summary>
        /// Filters are keyed by FilterName within one element. This is the same name
        /// DeletePolicyElementFilter later takes to remove that filter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        void AddPolicyElementFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilterName);
        
        /// <summary>
        /// Like the other policy edits, this changes the set that GetPolicyElementFilterCount
        /// describes. A count read earlier should be read again before any filter index is used.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        void DeletePolicyElementFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilterName);
        
        /// <summary>
        /// EventMonitorStart and EventMonitorEnd are separate calls, so the caller is responsible
        /// for pairing them. Events are received through the _ICSEvents_Event members on
        /// SnapshotManager.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        void EventMonitorStart();
        
        /// <summary>
        /// Detaching handlers from ProcessStart, SetProgress and ProcessStop is a separate step
        /// from this call. Nothing in these declarations ties the two together.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        void EventMonitorEnd();
        
        /// <summary>
        /// A single file name is passed as a BSTR and nothing is returned. An outcome the native
        /// side reports through the call arrives as a failed HRESULT, raised as an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        void FileExecute([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Neither GetUserName nor GetComputerName takes arguments, and the managed class holds no
        /// fields. Each call therefore asks the native object for a fresh value instead of reading
        /// anything cached on the managed side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetUserName();
        
        /// <summary>
        /// This has the same shape as GetUserName: no arguments and one BSTR result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetComputerName();
        
        /// <summary>
        /// ModuleName goes in as a BSTR and the path comes back as one. The string returned when no
        /// module matches is decided natively and has no separate type here, so check it before
        /// use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetModulePath([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ModuleName);
        
        /// <summary>
        /// DispId 57 belongs to the later, higher numbers even though the member sits beside
        /// DispIds 41 and 42. Where a member is declared has no bearing on dispatch.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetDataFolder();
        
        /// <summary>
        /// This takes a program name rather than a file name and has its own DispId, 42, apart from
        /// FileExecute's 38. Renaming one member to the other would not change which native member
        /// is called.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        void Execute([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ProgramName);
        
        /// <summary>
        /// The unsigned 16-bit flag SetPermission comes first and InstallPath second, which is the
        /// reverse of the name-first order the snapshot and policy members use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        void SetInstallPath([System.Runtime.InteropServices.InAttribute()] ushort SetPermission, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string InstallPath);
        
        /// <summary>
        /// The result is a VARIANT, not a bool, so the caller has to convert the boxed value before
        /// testing it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object IsSystemRestoreEnabled();
        
        /// <summary>
        /// The lookup result comes back as a VARIANT. Its type, and what it holds when no process
        /// matches, depend on the native side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object FindProcess([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// The folder comes back as a plain string, unlike IsSystemRestoreEnabled above, whose
        /// result is a VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetRestoreFolder();
        
        /// <summary>
        /// The enum type name is used exactly as declared in the type library, and the ComAlias
        /// string must match that spelling.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        void SetRegKeyPermissions([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.RegKeyRermissionEnum")] RegKeyRermissionEnum Permissions);
        
        /// <summary>
        /// uProgramType is an unsigned 16-bit value, and the result is a boxed VARIANT that the
        /// caller must interpret.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object ValidateActivation([System.Runtime.InteropServices.InAttribute()] ushort uProgramType);
        
        /// <summary>
        /// Both arguments are passed as BSTRs, and the generated name comes back as a newly
        /// allocated BSTR converted to a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetUniqueFileName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileExt, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath);
    }
    
    /// <summary>
    /// ComImport means this class has no managed implementation. Constructing it creates the
    /// registered native COM object identified by the GUID below.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("CSCOMOBJECTLib._ICSEvents\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("4C69E316-671A-44A4-8639-454801AAB233")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class SnapshotManagerClass : ISnapshotManager, SnapshotManager, _ICSEvents_Event {
        
        /// <summary>
        /// The runtime supplies the add and remove accessors of this extern event. Subscribing goes
        /// through COM connection points for the source interface named in ComSourceInterfaces, a
        /// name list that ends with the double null terminator.
        /// </summary>
        public virtual extern event _ICSEvents_ProcessStartEventHandler ProcessStart;
        
        /// <summary>
        /// The parameters a handler receives are set by the delegate type, not by this class, so a
        /// change to what the event carries is made in that delegate.
        /// </summary>
        public virtual extern event _ICSEvents_SetProgressEventHandler SetProgress;
        
        /// <summary>
        /// ProcessStart and ProcessStop are separate events. Code that pairs a start with its stop
        /// has to do the matching in its own handlers, because nothing in these declarations links
        /// the two.
        /// </summary>
        public virtual extern event _ICSEvents_ProcessStopEventHandler ProcessStop;
        
        /// <summary>
        /// InternalCall with extern means the runtime supplies the body by forwarding the call to
        /// the COM object. The DispId and marshalling attributes here must stay identical to those
        /// on ISnapshotManager, or calls through the class and calls through the interface stop
        /// matching.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void CreateSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pLocation, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pPolicyDoc, [System.Runtime.InteropServices.InAttribute()] ushort bRestorePoint);
        
        /// <summary>
        /// This is the class-side copy of DispId 2. Callers that hold a SnapshotManagerClass
        /// reference reach this member, callers that hold ISnapshotManager or SnapshotManager reach
        /// the interface declaration, and both dispatch to the same native member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void CloseSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pName);
        
        /// <summary>
        /// The two ushort flags travel as unsigned 2-byte VARIANTs. For example, passing 1 for
        /// bRestorePoint and 0 for uCertify sends the numbers 1 and 0, with no bool conversion on
        /// the way.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void PerformSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pName, [System.Runtime.InteropServices.InAttribute()] ushort bRestorePoint, [System.Runtime.InteropServices.InAttribute()] ushort uCertify);
        
        /// <summary>
        /// This carries DispId 5, as the interface does. The gap at 4 is filled by
        /// CreateSnapshotInstance further down the class.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void DeleteSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// RemoveOrg is short here, as on the interface. A literal such as 1 converts to short
        /// implicitly, but an int variable needs an explicit cast to compile.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void ExportSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Location, [System.Runtime.InteropServices.InAttribute()] short RemoveOrg);
        
        /// <summary>
        /// This has the same single-BSTR form as DeleteSnapshot and CloseSnapshot. Only the DispId,
        /// 7, tells the native object which of them is meant.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void RestoreSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The three BSTRs are Name, From and To. An empty managed string becomes a zero-length
        /// BSTR while null becomes a null BSTR, so the native side can tell the two apart.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void ImportSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string From, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string To);
        
        /// <summary>
        /// Export is ushort, while RemoveOrg on ExportSnapshot is short. A value such as 40000 fits
        /// here but would not fit there, since short stops at 32767.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void ArchiveSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Location, [System.Runtime.InteropServices.InAttribute()] ushort Export);
        
        /// <summary>
        /// All three arguments are BSTRs, so no numeric flag shapes this restore. Any choice of
        /// behaviour has to come through the three strings or be made natively.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void RestoreArchivedSnapshot([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ArchiveFile, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Location);
        
        /// <summary>
        /// Every member of this class repeats the interface's DispId. When a DispId is edited in
        /// one place, it has to be edited in the other as well.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern int GetSnapshotCount();
        
        /// <summary>
        /// Calls through the class use the same VARIANT return marshalling as the interface method,
        /// so callers see a boxed object here too.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetSnapshotName([System.Runtime.InteropServices.InAttribute()] int Index);
        
        /// <summary>
        /// This takes both an index and a name, and the boxed result is tested before use. For
        /// example, "if (r is string s)" succeeds only when the native side sent a BSTR VARIANT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetSnapshotAfter([System.Runtime.InteropServices.InAttribute()] int Index, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The enum comes back typed, so no cast is needed. Where only named states are acceptable,
        /// check the value with Enum.IsDefined.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.SnapshotStateEnum")]
        public virtual extern SnapshotStateEnum GetSnapshotState([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// This returns the same late-bound IDispatch object as the interface method. Call
        /// Marshal.ReleaseComObject on it when deterministic release is needed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern object CreateSnapshotInstance([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] short Lock);
        
        /// <summary>
        /// SnapshotName comes first and the property Name second. Both are strings, so swapping
        /// them still compiles and looks up a different key.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetSnapshotProperty([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SnapshotName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Because Value is object, a boxed long goes out as an 8-byte integer VARIANT and a boxed
        /// double as an 8-byte real. The native side sees these as different types even when the
        /// numbers are equal.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void SetSnapshotProperty([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SnapshotName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Value);
        
        /// <summary>
        /// This reads one named profile value. An empty VARIANT from the native side arrives as
        /// null, so the result needs a null check before it is cast.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetProfileProperty([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// DispId 33 pairs with the 27 of GetProfileProperty by name only. The gap of 6 differs
        /// from the snapshot property pair, 28 and 32, so no rule links a getter's DispId to its
        /// setter's.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void SetProfileProperty([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Value);
        
        /// <summary>
        /// The two BSTRs come as Name then Location, the same name-then-location order that
        /// ExportSnapshot and ArchiveSnapshot use.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void CreatePolicyDoc([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Location);
        
        /// <summary>
        /// DispIds 12 and 13 put the document create and delete pair right after the snapshot
        /// members, while document enumeration uses 36 and 37.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void DeletePolicyDoc([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The count comes back as a plain int with no VARIANT unboxing, unlike the GetSnapshotName
        /// result that pairs with GetSnapshotCount.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern int GetPolicyDocCount();
        
        /// <summary>
        /// Index is a 4-byte int, the same width as the count it is checked against, so nothing is
        /// narrowed between the two calls.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetPolicyDocName([System.Runtime.InteropServices.InAttribute()] int Index);
        
        /// <summary>
        /// This takes a document name and group index with no element name. Any element count for
        /// that group read before this call should be read again.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void DeletePolicyElements([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx);
        
        /// <summary>
        /// This takes only a document name, unlike CreateSnapshotInstance, which also takes a short
        /// Lock, so no locking argument goes with policy instances.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern object CreatePolicyInstance([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The four lookup arguments come in the order document, group, element, property. The
        /// value returns as the same boxed VARIANT shape that SetPolicyElementProperty takes in
        /// Value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetPolicyElementProperty([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PolicyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The boxed type of Value decides the VARIANT type stored. A later
        /// GetPolicyElementProperty returns whatever type the native side kept, which need not be
        /// the type written.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void SetPolicyElementProperty([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Value);
        
        /// <summary>
        /// The int counts one document and group. Other groups in the same document are counted by
        /// separate calls, each with its own GroupIdx.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern int GetPolicyElementCount([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx);
        
        /// <summary>
        /// Three inputs select the name: document and group fix the list, and ElementIndex picks an
        /// entry in it. The result is a BSTR, not a VARIANT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetPolicyElementName([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] int ElementIndex);
        
        /// <summary>
        /// ElementName is the key that later element and filter calls use, so they must repeat the
        /// exact string passed here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void AddPolicyElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        /// <summary>
        /// The element members use DispIds 46 to 55 with no gaps. The numbers still free in this
        /// interface are 16 to 26, 31 and 44, plus anything above 63, so a new member needs one of
        /// those.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void DeletePolicyElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        /// <summary>
        /// This takes the element's three address parts and no filter name.
        /// GetPolicyElementFilterCount with the same three arguments shows the result.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void DeletePolicyElementFilters([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        /// <summary>
        /// The int returned bounds the FilterIndex values that GetPolicyElementFilterName accepts
        /// for the same document, group and element.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern int GetPolicyElementFilterCount([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        /// <summary>
        /// The arguments run string, int, string, int, and each is packed into a VARIANT of its own
        /// type for the dispatch call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetPolicyElementFilterName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [System.Runtime.InteropServices.InAttribute()] int FilterIndex);
        
        /// <summary>
        /// FilterName is the fourth argument and ElementName the third. Both are strings, so
        /// swapping them compiles and addresses a different element.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void AddPolicyElementFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilterName);
        
        /// <summary>
        /// This takes the same four arguments as AddPolicyElementFilter, so the strings that added
        /// a filter also remove it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void DeletePolicyElementFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PoliyDocName, [System.Runtime.InteropServices.InAttribute()] int GroupIdx, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilterName);
        
        /// <summary>
        /// Handlers are attached to ProcessStart, SetProgress and ProcessStop through the events
        /// above, separately from this call. These declarations set no order between the two.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void EventMonitorStart();
        
        /// <summary>
        /// This has no arguments and no result. The managed class holds no state, so whether
        /// monitoring is on, and what repeated or unmatched calls do, are handled natively.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void EventMonitorEnd();
        
        /// <summary>
        /// DispId 38 opens the environment helpers, which run up to 43. FileName is a single BSTR,
        /// with no argument list or working folder passed alongside it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void FileExecute([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// There is no input, so each call is a fresh dispatch with an empty argument list.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetUserName();
        
        /// <summary>
        /// DispId 40 sits next to GetUserName's 39. As there, the BSTR result becomes a managed
        /// string and the marshaller frees the native copy.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetComputerName();
        
        /// <summary>
        /// ModuleName goes in and the path comes out, both as BSTRs. This declaration sets no
        /// length limit, because a BSTR carries its own length.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetModulePath([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ModuleName);
        
        /// <summary>
        /// The folder returns as a string, and this declaration says nothing about a trailing
        /// separator. Path.Combine joins it with file names regardless of whether one is there.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetDataFolder();
        
        /// <summary>
        /// ProgramName is passed unchanged as a BSTR. No argument list and no wait option are part
        /// of this signature.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void Execute([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ProgramName);
        
        /// <summary>
        /// The flag comes before the path. For example, passing 1 and a folder string sends an
        /// unsigned 2-byte 1 followed by a BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void SetInstallPath([System.Runtime.InteropServices.InAttribute()] ushort SetPermission, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string InstallPath);
        
        /// <summary>
        /// The result is a boxed VARIANT. Convert.ToBoolean handles both a VARIANT_BOOL, which
        /// arrives as bool, and an integer, where any nonzero value gives true.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object IsSystemRestoreEnabled();
        
        /// <summary>
        /// Read the type of the boxed result with pattern matching or GetType, because a direct
        /// cast to the wrong type throws InvalidCastException.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object FindProcess([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// DispId 60 follows FindProcess's 59. The folder comes back as a plain string with no
        /// VARIANT wrapper.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetRestoreFolder();
        
        /// <summary>
        /// The enum argument is passed as its underlying integer, so any value of that type, named
        /// or not, reaches the native side unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        public virtual extern void SetRegKeyPermissions([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.RegKeyRermissionEnum")] RegKeyRermissionEnum Permissions);
        
        /// <summary>
        /// uProgramType is ushort, so any value from 0 to 65535 compiles. Whether a given number
        /// means anything is decided natively.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object ValidateActivation([System.Runtime.InteropServices.InAttribute()] ushort uProgramType);
        
        /// <summary>
        /// FileExt comes first and FilePath second. Both are strings, so swapping them compiles and
        /// sends the extension where the folder is expected.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FSource)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetUniqueFileName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileExt, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath);
    }
    
    /// <summary>
    /// These are the state values GetSnapshotState returns. The numbers must match the native
    /// definitions, because the integer is passed across unchanged.
    /// </summary>
    public enum SnapshotStateEnum {
        
        /// <summary>
        /// A value of 1 maps to this member. Other members keep their explicit numbers, so
        /// reordering the declarations does not change any value.
        /// </summary>
        Canberemoved = 1,
        
        /// <summary>
        /// Casting an integer to this enum does not check membership. For example,
        /// (SnapshotStateEnum)3 is a valid value with no name, and ToString on it gives "3".
        /// </summary>
        Canbesnapshoted = 2,
        
        /// <summary>
        /// 1 | 2 | 4 equals 7, the value of Canbeexported. Combining Canberemoved, Canbesnapshoted
        /// and Canbecompared with | therefore yields Canbeexported, so test single returned values
        /// with ==.
        /// </summary>
        Canbecompared = 4,
        
        /// <summary>
        /// This member is set explicitly to 7, and code that inspects states should compare against
        /// these named values as they are declared.
        /// </summary>
        Canbeexported = 7,
        
        /// <summary>
        /// 8 sits between Canbeexported (7) and Canberestored (16). Enum.IsDefined returns true for
        /// 8 and false for a number such as 9, which has no name.
        /// </summary>
        Canbeimported = 8,
        
        /// <summary>
        /// This is the highest declared value, 16. A larger number from the native side still
        /// converts to this enum type without an error.
        /// </summary>
        Canberestored = 16,
    }
}
