/*
 * Declares the COM interface through which managed code calls an element object, and ElementClass
 * exposes the same eight methods. The interface has no InterfaceType attribute, so the runtime
 * treats it as dual. Early-bound calls go through vtable slots in declared order, following
 * IDispatch's slots, and late-bound calls go through IDispatch using the DispIds.
 */
namespace CSCOMOBJECTLib
{
    using System.Runtime.InteropServices;
    /// <summary>
    /// The Guid is the interface id used in QueryInterface when a COM object is cast to IElement.
    /// Changing it, or reordering the methods below, breaks calls to the existing COM server.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("F19F126C-76A5-4173-9FDC-AC0CF12C97B4")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4288)))]
    public interface IElement
    {
        /// <summary>
        /// Returns an ElementTextTypeEnum from the object for the given uSystem, which is passed as
        /// an unsigned 16-bit integer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementTextTypeEnum")]
        CSCOMOBJECTLib.ElementTextTypeEnum GetTextType([System.Runtime.InteropServices.InAttribute()] ushort uSystem);

        /// <summary>
        /// The result is a VARIANT turned into object, so its managed type depends on what the COM
        /// object stores in it. SectionName goes in as a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetTextData([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum DataType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementTextTypeEnum")] CSCOMOBJECTLib.ElementTextTypeEnum TextType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SectionName);

        /// <summary>
        /// Userdata is marshaled in as a VARIANT, so any value the runtime can convert to one may
        /// be passed, and the result comes back the same way.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetDifference([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum SourceType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum DestinationType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Userdata);
        
        /// <summary>
        /// The enum is marshaled as its integer value, and casting does not reject a number that is
        /// not one of the named members of ElementAbilityEnum.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementAbilityEnum")]
        CSCOMOBJECTLib.ElementAbilityEnum GetAbility();
        
        /// <summary>
        /// Returns nothing. A failure HRESULT from the COM object is turned into an exception, and
        /// that is the only sign that the save failed.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        void SaveTextData([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum DataType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementTextTypeEnum")] CSCOMOBJECTLib.ElementTextTypeEnum TextType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SectionName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Location, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Unlike SaveTextData, this returns a VARIANT result. Both file names go in as BSTRs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object SaveDifference([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum SourceType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum DestinationType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string UserDataFile, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ResultDataFile);
        
        /// <summary>
        /// Returns a VARIANT, not a bool, so callers must convert the boxed value before testing
        /// it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object HasSnapshotData();
        
        /// <summary>
        /// The marshaler copies the BSTR result into a managed string and frees the native string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetDataFile();
    }
}
