/*
 * Declares a COM-imported coclass with eight methods that have no managed body. The runtime routes
 * each extern call to the underlying COM object, passing enums as integers, strings as BSTRs and
 * object values as VARIANTs. The class exposes the same methods with the same DispIds, 1 to 8, as
 * IElement, so callers can use either the class or the interface. Callers pass ElementDataTypeEnum
 * values as data, source and destination types and ElementTextTypeEnum values as text types.
 * GetAbility returns an ElementAbilityEnum value.
 */
namespace CSCOMOBJECTLib
{
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// ComImport with this Guid makes new ElementClass() create the object through COM activation,
    /// with the Guid as the class id, instead of building a managed object, so construction fails
    /// unless that COM class is registered. ClassInterfaceType.None means no class interface is
    /// generated for COM. A cast to IElement queries the native interface. The members must stay
    /// extern, and any signature change has to match the COM object's methods exactly, or calls
    /// fail at run time.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("3D0BE012-B5AC-491A-A781-CA2E44B6BF36")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class ElementClass : IElement, Element
    {
        
        /// <summary>
        ///GetTextType
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementTextTypeEnum")]
        public virtual extern CSCOMOBJECTLib.ElementTextTypeEnum GetTextType([System.Runtime.InteropServices.InAttribute()] ushort uSystem);
        
        /// <summary>
        ///GetTextData
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetTextData([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum DataType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementTextTypeEnum")] CSCOMOBJECTLib.ElementTextTypeEnum TextType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SectionName);
        
        /// <summary>
        ///GetDifference
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetDifference([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum SourceType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum DestinationType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Userdata);
        
        /// <summary>
        ///GetAbility
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementAbilityEnum")]
        public virtual extern CSCOMOBJECTLib.ElementAbilityEnum GetAbility();
        
        /// <summary>
        ///SaveTextData
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern void SaveTextData([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum DataType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementTextTypeEnum")] CSCOMOBJECTLib.ElementTextTypeEnum TextType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SectionName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Location, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        ///SaveDifference
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object SaveDifference([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum SourceType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("CSCOMOBJECTLib.ElementDataTypeEnum")] CSCOMOBJECTLib.ElementDataTypeEnum DestinationType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string UserDataFile, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ResultDataFile);
        
        /// <summary>
        ///HasSnapshotData
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object HasSnapshotData();
        
        /// <summary>
        ///GetDataFile
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetDataFile();
    }
}
