namespace CSCOMOBJECTLib
{
    
    
    /// <summary>
    /// Kinds of element group. The values start at 1 and are fixed by the native component, so they
    /// must not be renumbered.
    /// </summary>
    public enum ElementGroupTypeEnum
    {
        
        QuickWatch = 1,
        
        /// <summary>
        ///Dir Info
        ///</summary>
        Dirinfo = 2,
        
        /// <summary>
        ///Reg Info
        ///</summary>
        Reginfo = 3,
        
        /// <summary>
        ///Hardware Info
        ///</summary>
        Hardwareinfo = 4,
        
        /// <summary>
        ///Software Info
        ///</summary>
        Softwareinfo = 5,
        
        /// <summary>
        ///System Info
        ///</summary>
        Sysinfo = 6,
    }
}
