/*
 * Declares a COM-imported coclass for a group of elements. GetElementCount and GetElementName let
 * a caller enumerate member names by index. CreateElementInstance, by Name, and
 * CreateElementInstanceByIdx, by Index, each return an object marshaled from an IDispatch pointer,
 * which the caller casts to the interface it needs. All five methods are extern, are forwarded to
 * the COM object and use the same DispIds as IElementGroup.
 */
namespace CSCOMOBJECTLib
{
    using System.Runtime.InteropServices;


    /// <summary>
    /// As with ElementClass, ComImport plus this Guid means new ElementGroupClass() activates the
    /// COM class with this class id. The DispIds are not in declared order. Late-bound calls look
    /// methods up by DispId, so the order does not matter for them.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("36A02728-230A-40CE-A187-685D738B54F4")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class ElementGroupClass : IElementGroup, ElementGroup
    {
        
        /// <summary>
        ///GetName
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetName();
        
        /// <summary>
        ///GetElementCount
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern int GetElementCount();
        
        /// <summary>
        ///GetElementName
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetElementName([System.Runtime.InteropServices.InAttribute()] int Index);
        
        /// <summary>
        ///CreateElementInstance
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern object CreateElementInstance([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        ///CreateElementInstanceByIdx
        ///</summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern object CreateElementInstanceByIdx([System.Runtime.InteropServices.InAttribute()] int Index);
    }
}
