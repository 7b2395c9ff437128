/*
 * Declares the COM interface for one policy document, plus a coclass interface that lets callers
 * create it with new. Element calls name their target by group index and element name. Filter
 * calls add a filter name or index below that. To reach one element, pass the same GroupIdx and
 * ElementName every time. Property values travel as VARIANTs, and each count pairs with an
 * index-based name getter for enumeration.
 */
namespace CSCOMOBJECTLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Dual interface of PolicyDocClass. Method order is the vtable order, the DispIds follow it.
    /// </summary>
    [ComImport()]
    [Guid("6EF1CF80-4ACD-4FDE-973C-3524F4366F89")]
    [TypeLibType(((short)(4288)))]
    public interface IPolicyDoc
    {
        /// <summary>
        /// The result is a VARIANT boxed as object, and its runtime type depends on what the native
        /// side holds under Name.
        /// </summary>
        [DispId(1)]
        [TypeLibFunc(((short)(2)))]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetElementProperty([In()] int GroupIdx, [In()] [MarshalAs(UnmanagedType.BStr)] string ElementName, [In()] [MarshalAs(UnmanagedType.BStr)] string Name);

        /// <summary>
        /// The boxed type of Value picks the VARIANT type that is sent, so a boxed int and a string
        /// of the same digits arrive as different types.
        /// </summary>
        [DispId(2)]
        [TypeLibFunc(((short)(2)))]
        void SetElementProperty([In()] int GroupIdx, [In()] [MarshalAs(UnmanagedType.BStr)] string ElementName, [In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] [MarshalAs(UnmanagedType.Struct)] object Value);

        [DispId(3)]
        [TypeLibFunc(((short)(2)))]
        int GetElementCount([In()] int GroupIdx);

        /// <summary>
        /// ElementIndex only means something against a GetElementCount result for the same
        /// GroupIdx, with no AddElement or DeleteElement call in between.
        /// </summary>
        [DispId(4)]
        [TypeLibFunc(((short)(2)))]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetElementName([In()] int GroupIdx, [In()] int ElementIndex);

        [DispId(5)]
        [TypeLibFunc(((short)(2)))]
        void AddElement([In()] int GroupIdx, [In()] [MarshalAs(UnmanagedType.BStr)] string ElementName);

        [DispId(6)]
        [TypeLibFunc(((short)(2)))]
        void DeleteElement([In()] int GroupIdx, [In()] [MarshalAs(UnmanagedType.BStr)] string ElementName);

        [DispId(7)]
        [TypeLibFunc(((short)(2)))]
        void DeleteElementFilters([In()] int GroupIdx, [In()] [MarshalAs(UnmanagedType.BStr)] string ElementName);

        [DispId(8)]
        [TypeLibFunc(((short)(2)))]
        int GetElementFilterCount([In()] int GroupIdx, [In()] [MarshalAs(UnmanagedType.BStr)] string ElementName);

        /// <summary>
        /// FilterIndex pairs with GetElementFilterCount for the same group and element in the same
        /// way.
        /// </summary>
        [DispId(9)]
        [TypeLibFunc(((short)(2)))]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetElementFilterName([In()] int GroupIdx, [In()] [MarshalAs(UnmanagedType.BStr)] string ElementName, [In()] int FilterIndex);

        [DispId(10)]
        [TypeLibFunc(((short)(2)))]
        void AddElementFilter([In()] int GroupIdx, [In()] [MarshalAs(UnmanagedType.BStr)] string ElementName, [In()] [MarshalAs(UnmanagedType.BStr)] string FilterName);

        [DispId(11)]
        [TypeLibFunc(((short)(2)))]
        void DeleteElementFilter([In()] int GroupIdx, [In()] [MarshalAs(UnmanagedType.BStr)] string ElementName, [In()] [MarshalAs(UnmanagedType.BStr)] string FilterName);

        [DispId(12)]
        [TypeLibFunc(((short)(2)))]
        void Save();
    }

    /// <summary>
    /// Coclass interface of PolicyDocClass, with the IID of IPolicyDoc.
    /// </summary>
    [ComImport()]
    [Guid("6EF1CF80-4ACD-4FDE-973C-3524F4366F89")]
    [CoClass(typeof(PolicyDocClass))]
    public interface PolicyDoc : IPolicyDoc
    {
    }
}
