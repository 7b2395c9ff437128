namespace CSCOMOBJECTLib {
  using System;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;
  /// <summary>
  /// <para>The interface identifier for _ICSEvents.</para>
  /// </summary>
  [ComImport()]
  [Guid("3C59563C-4A2C-41BD-BEC9-ACAC216EB046")]
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  [TypeLibType(4096)]
  public interface _ICSEvents {
    
    // Event Interface Peers
    [DispId(1)]
    [TypeLibFunc(2)]
    void ProcessStart(ushort ProcessType);
    
    /// <summary>
    /// The component calls this through IDispatch by dispatch ID 2, so the ID and the parameter
    /// order and types (ushort, then a BSTR marshaled as string) must stay as declared, or progress
    /// calls will not reach the handler.
    /// </summary>
    [DispId(2)]
    [TypeLibFunc(2)]
    void SetProgress(ushort Progress, 
                     [MarshalAs(UnmanagedType.BStr)] string TextMessage);
    
    /// <summary>
    /// Dispatch ID 3 ends the work started by ProcessStart. The ushort status and the BSTR error
    /// text must keep this order, because the sink matches calls by ID and position, not by name.
    /// </summary>
    [DispId(3)]
    [TypeLibFunc(2)]
    void ProcessStop(ushort Status, 
                     [MarshalAs(UnmanagedType.BStr)] string ErrorMessage);
  }
  
  /// <summary>
  /// <para>Provides a type-safe event-handling delegate for the _ICSEvents.ProcessStart event.</para>
  /// </summary>
  [ComVisible(false)]
  public delegate void _ICSEvents_ProcessStartEventHandler(
                                         ushort ProcessType);
  
  /// <summary>
  /// <para>Provides a type-safe event-handling delegate for the _ICSEvents.ProcessStop event.</para>
  /// </summary>
  [ComVisible(false)]
  public delegate void _ICSEvents_ProcessStopEventHandler(ushort Status, 
                                     [MarshalAs(UnmanagedType.BStr)] string ErrorMessage);
  
  /// <summary>
  /// <para>Provides a type-safe event-handling delegate for the _ICSEvents.SetProgress event.</para>
  /// </summary>
  [ComVisible(false)]
  public delegate void _ICSEvents_SetProgressEventHandler(ushort Progress, 
                                     [MarshalAs(UnmanagedType.BStr)] string TextMessage);
}
