namespace CSCOMOBJECTLib
{
    
    
    /// <summary>
    /// Picks which data set an element reads, saves or compares. The values start at 1 and must
    /// match the native numbering.
    /// </summary>
    public enum ElementDataTypeEnum
    {
        
        /// <summary>
        ///Sys data in memory
        ///</summary>
        Sysdatainmemory = 1,
        
        /// <summary>
        ///New sys data
        ///</summary>
        Newsysdata = 2,
        
        Snapshotdata = 3,
        
        Userdata = 4,
        
        /// <summary>
        ///User file
        ///</summary>
        UserFile = 5,
    }
}
