/*
 * Declares the dual COM interface used to list a group's element names and create element objects.
 * Vtable order follows declaration order, while the DispIds run 2, 4, 5, 3, 6.
 */
namespace CSCOMOBJECTLib
{
    using System.Runtime.InteropServices;
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("F23F3DFE-103B-4956-9FCC-D46DB4B20539")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4288)))]
    public interface IElementGroup
    {
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetName();
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        int GetElementCount();
        
        /// <summary>
        /// Index is passed as a 32-bit integer. The COM object decides the valid range, and
        /// GetElementCount gives the count.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetElementName([System.Runtime.InteropServices.InAttribute()] int Index);
        
        /// <summary>
        /// Returns an IDispatch pointer wrapped in a runtime-callable wrapper. Casting it to
        /// another interface queries the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object CreateElementInstance([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Same result type as CreateElementInstance, selecting by Index instead of by Name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(2)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object CreateElementInstanceByIdx([System.Runtime.InteropServices.InAttribute()] int Index);
    }
}
