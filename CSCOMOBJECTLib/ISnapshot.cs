namespace CSCOMOBJECTLib
{
    /// <summary>
    /// Dual interface of SnapshotClass. CreateElementGroupInstance returns the group as an
    /// IDispatch pointer, which the caller casts to ElementGroup.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("12E098A0-7C73-4A6F-81AE-7BA5072EA3AE")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4288)))]
    public interface ISnapshot
    {
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object CreateElementGroupInstance([System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementGroupTypeEnum")] ElementGroupTypeEnum GroupType);
    }

    /// <summary>
    /// Coclass interface of SnapshotClass, with the IID of ISnapshot.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("12E098A0-7C73-4A6F-81AE-7BA5072EA3AE")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(SnapshotClass))]
    public interface Snapshot : ISnapshot
    {
    }
}
