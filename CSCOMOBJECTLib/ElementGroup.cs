namespace CSCOMOBJECTLib
{
    /// <summary>
    /// Coclass interface of ElementGroupClass: it carries the IID of IElementGroup, and New on it
    /// creates an ElementGroupClass through CoClass.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("F23F3DFE-103B-4956-9FCC-D46DB4B20539")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(ElementGroupClass))]
    public interface ElementGroup : IElementGroup
    {
    }
}
