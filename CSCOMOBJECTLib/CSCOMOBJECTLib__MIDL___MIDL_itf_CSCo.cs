/*
 * Declares six integer enumerations of named codes. Most number their members from 1 upward, but
 * the first mostly uses powers of two so that values can be combined bitwise.
 */
namespace CSCOMOBJECTLib {
  using System.Runtime.CompilerServices;
  
  public enum __MIDL___MIDL_itf_CSComObject_0000_0000_0001 {
    
    Canberemoved = 1,
    
    Canbesnapshoted = 2,
    
    Canbecompared = 4,
    
    /// <summary>
    /// The value 7 equals Canberemoved | Canbesnapshoted | Canbecompared (1 + 2 + 4), so a bitwise
    /// test against 7 matches a value that has all three of those bits set.
    /// </summary>
    Canbeexported = 7,
    
    Canbeimported = 8,
    
    Canberestored = 16,
  }
  
  public enum __MIDL___MIDL_itf_CSComObject_0000_0000_0002 {
    
    QuickWatch = 1,
    
    Dirinfo = 2,
    
    Reginfo = 3,
    
    Hardwareinfo = 4,
    
    Softwareinfo = 5,
    
    Sysinfo = 6,
  }
  
  public enum __MIDL___MIDL_itf_CSComObject_0000_0000_0003 {
    
    Sysdatainmemory = 1,
    
    Newsysdata = 2,
    
    Snapshotdata = 3,
    
    Userdata = 4,
    
    UserFile = 5,
  }
  
  public enum __MIDL___MIDL_itf_CSComObject_0000_0000_0004 {
    
    XMLData = 1,
    
    SubsectionList = 2,
    
    ValueList = 3,
    
    FileContains = 4,
  }
  
  public enum __MIDL___MIDL_itf_CSComObject_0000_0000_0005 {
    
    Comparable = 1,
    
    Restorable = 2,
  }
  
  public enum __MIDL___MIDL_itf_CSComObject_0000_0000_0006 {
    
    CSSet = 1,
    
    CSReset = 2,
  }
}
