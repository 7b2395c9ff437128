/*
 * Receives calls from the COM event source for one subscribed handler and forwards each call to
 * the matching delegate field. When that field is null, the call does nothing.
 */
namespace CSCOMOBJECTLib
{
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _ICSEvents_SinkHelper : CSCOMOBJECTLib._ICSEvents
    {   
        public CSCOMOBJECTLib._ICSEvents_ProcessStartEventHandler m_ProcessStartDelegate;
        public CSCOMOBJECTLib._ICSEvents_SetProgressEventHandler m_SetProgressDelegate;
        public CSCOMOBJECTLib._ICSEvents_ProcessStopEventHandler m_ProcessStopDelegate;
        /// <summary>
        /// Cookie returned by Advise, 0 until then. remove_ passes it to Unadvise.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Called by the event source. The provider sets only one of the three delegate fields per
        /// helper, so on any one helper two of these methods do nothing.
        /// </summary>
        public void ProcessStart(ushort ProcessType)
        {
            if (m_ProcessStartDelegate != null) 
            {
                m_ProcessStartDelegate(ProcessType);
                return;
            } 
        }
        
        public void SetProgress(ushort Progress, string TextMessage)
        {
            if (m_SetProgressDelegate != null) 
            {
                m_SetProgressDelegate(Progress, TextMessage);
                return;
            } 
        }
        
        public void ProcessStop(ushort Status, string ErrorMessage)
        {
            if (m_ProcessStopDelegate != null) 
            {
                m_ProcessStopDelegate(Status, ErrorMessage);
                return;
            } 
        }
        
        internal _ICSEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ProcessStartDelegate = null;
            this.m_SetProgressDelegate = null;
            this.m_ProcessStopDelegate = null;
        }
        
    }
}
