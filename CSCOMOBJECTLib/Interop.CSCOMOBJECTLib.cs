/*
 * Declares managed wrappers that let .NET code create and call two registered COM classes, plus
 * one enum. Each class is marked ComImport with a CLSID, so constructing it with new asks COM to
 * create that class. Each extern InternalCall method is forwarded by the runtime to the matching
 * method on the COM object, with BSTR, VARIANT or IDispatch marshalling chosen per parameter. No
 * fields are declared, so any state lives in the COM object. A failing HRESULT from the COM side
 * is raised as an exception instead of being returned.
 */
namespace CSCOMOBJECTLib {
    
    
    /// <summary>
    /// The Guid is the CLSID used when new PolicyDocClass() asks COM to create the object; if
    /// nothing is registered under it, construction throws a COMException. TypeLibType 2 is
    /// FCanCreate. ClassInterface 0 is None, so no class interface is generated and COM clients see
    /// only the implemented interfaces.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("46395D61-B9D1-4CD2-8AE6-0CCCEB19177A")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    public class PolicyDocClass : IPolicyDoc, PolicyDoc {
        
        /// <summary>
        /// The result comes back as a VARIANT (UnmanagedType.Struct), so its managed type depends
        /// on what the COM side stores: VT_I4 arrives as an int and VT_BSTR as a string. Both
        /// string arguments are sent as BSTRs. The DispId values 1 to 12 on this class are the
        /// dispatch ids that late-bound IDispatch callers use to reach the same methods.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetElementProperty([global::System.Runtime.InteropServices.InAttribute()] int GroupIdx, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Value is packed into a VARIANT by its runtime type: a boxed int becomes VT_I4, a string
        /// becomes VT_BSTR and null becomes VT_EMPTY. Pass the managed type that matches the
        /// variant the COM object expects.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern void SetElementProperty([global::System.Runtime.InteropServices.InAttribute()] int GroupIdx, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Value);
        
        /// <summary>
        /// No shown method returns a collection. The only way to list a group's element names is
        /// this count together with GetElementName, called with the same GroupIdx and an
        /// ElementIndex.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern int GetElementCount([global::System.Runtime.InteropServices.InAttribute()] int GroupIdx);
        
        /// <summary>
        /// The marshaller copies the returned BSTR into a managed string and frees the native copy;
        /// a null BSTR comes back as null.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetElementName([global::System.Runtime.InteropServices.InAttribute()] int GroupIdx, [global::System.Runtime.InteropServices.InAttribute()] int ElementIndex);
        
        /// <summary>
        /// The COM object decides whether a duplicate or unknown ElementName is rejected; any
        /// failing HRESULT surfaces here as an exception.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern void AddElement([global::System.Runtime.InteropServices.InAttribute()] int GroupIdx, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern void DeleteElement([global::System.Runtime.InteropServices.InAttribute()] int GroupIdx, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        /// <summary>
        /// Takes only the element name, unlike DeleteElementFilter below, which also names a single
        /// filter.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern void DeleteElementFilters([global::System.Runtime.InteropServices.InAttribute()] int GroupIdx, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        /// <summary>
        /// Listing an element's filters works like listing elements: this count, then
        /// GetElementFilterName with the same GroupIdx and ElementName for each FilterIndex.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern int GetElementFilterCount([global::System.Runtime.InteropServices.InAttribute()] int GroupIdx, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName);
        
        /// <summary>
        /// Takes the same GroupIdx and ElementName pair used for the count, plus the filter
        /// position. The BSTR result is copied into a managed string.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetElementFilterName([global::System.Runtime.InteropServices.InAttribute()] int GroupIdx, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [global::System.Runtime.InteropServices.InAttribute()] int FilterIndex);
        
        /// <summary>
        /// FilterName is the same kind of BSTR string that GetElementFilterName returns, so a name
        /// read there can be passed back here or to DeleteElementFilter.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual extern void AddElementFilter([global::System.Runtime.InteropServices.InAttribute()] int GroupIdx, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FilterName);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern void DeleteElementFilter([global::System.Runtime.InteropServices.InAttribute()] int GroupIdx, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ElementName, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FilterName);
        
        /// <summary>
        /// Takes no arguments; a failure reported by the COM object surfaces as an exception from
        /// this call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(12)]
        public virtual extern void Save();
    }
    
    /// <summary>
    /// No member has the value 0, so default(RegKeyRermissionEnum), or a field that was never
    /// assigned, holds a value that matches neither named member.
    /// </summary>
    public enum RegKeyRermissionEnum {
        
        CSSet = 1,
        
        CSReset = 2,
    }
    
    /// <summary>
    /// CLSID used when new SnapshotClass() asks COM to create the object. The attributes have the
    /// same meaning as on PolicyDocClass; their order makes no difference.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [global::System.Runtime.InteropServices.GuidAttribute("B2CA751D-BF0C-4BE0-B8A5-123E4D9725DF")]
    public class SnapshotClass : ISnapshot, Snapshot {
        
        /// <summary>
        /// Returns an IDispatch pointer wrapped as object. To use it, cast it to an interface the
        /// COM object implements, which triggers a QueryInterface, or call it late-bound through
        /// dynamic. GroupType is passed as its integer value; ComAliasName only records the
        /// type-library name of the enum.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern object CreateElementGroupInstance([global::System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementGroupTypeEnum")] ElementGroupTypeEnum GroupType);
    }
}
