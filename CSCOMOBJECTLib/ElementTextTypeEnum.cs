namespace CSCOMOBJECTLib
{
    
    
    /// <summary>
    /// Text form asked of GetTextData and SaveTextData and returned by GetTextType. The numbering
    /// must match the native side.
    /// </summary>
    public enum ElementTextTypeEnum
    {
        
        /// <summary>
        ///Xml data
        ///</summary>
        XMLData = 1,
        
        /// <summary>
        ///SubsectionName List
        ///</summary>
        SubsectionList = 2,
        
        /// <summary>
        ///ValueName List
        ///</summary>
        ValueList = 3,
        
        /// <summary>
        ///Contains of file
        ///</summary>
        FileContains = 4,
    }
}
