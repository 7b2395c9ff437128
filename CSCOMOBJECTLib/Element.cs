namespace CSCOMOBJECTLib
{
    /// <summary>
    /// Coclass interface of ElementClass: it carries the IID of IElement, and New on it creates an
    /// ElementClass through CoClass.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("F19F126C-76A5-4173-9FDC-AC0CF12C97B4")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(ElementClass))]
    public interface Element : IElement
    {
    }
}
