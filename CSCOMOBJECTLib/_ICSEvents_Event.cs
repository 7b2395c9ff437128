namespace CSCOMOBJECTLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Event face of SnapshotManager. ComEventInterface has the runtime route each add and remove
    /// through _ICSEvents_EventProvider, which advises a sink on the connection point.
    /// </summary>
    [ComEventInterface(typeof(_ICSEvents), typeof(_ICSEvents_EventProvider))]
    [TypeLibType(((short)(16)))]
    [ComVisible(false)]
    public interface _ICSEvents_Event
    {
        event _ICSEvents_ProcessStartEventHandler ProcessStart;

        event _ICSEvents_SetProgressEventHandler SetProgress;

        event _ICSEvents_ProcessStopEventHandler ProcessStop;
    }
}
