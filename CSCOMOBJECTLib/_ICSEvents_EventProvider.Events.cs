namespace CSCOMOBJECTLib
{
    using System.Runtime.InteropServices;

    internal sealed partial class _ICSEvents_EventProvider
    {
        event _ICSEvents_ProcessStartEventHandler _ICSEvents_Event.ProcessStart
        {
            add { add_ProcessStart(value); }
            remove { remove_ProcessStart(value); }
        }

        event _ICSEvents_SetProgressEventHandler _ICSEvents_Event.SetProgress
        {
            add { add_SetProgress(value); }
            remove { remove_SetProgress(value); }
        }

        event _ICSEvents_ProcessStopEventHandler _ICSEvents_Event.ProcessStop
        {
            add { add_ProcessStop(value); }
            remove { remove_ProcessStop(value); }
        }

        /// <summary>
        /// Called by Dispose. Under the same lock as the add and remove methods, it unadvises every
        /// sink still held and releases the connection point; a failing call is ignored, since the
        /// source may already be gone.
        /// </summary>
#pragma warning disable 465
        public void Finalize()
#pragma warning restore 465
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint != null)
                {
                    foreach (_ICSEvents_SinkHelper tmpSinkHelper in m_aEventSinkHelpers)
                    {
                        m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                    }
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
            catch (System.Exception)
            {
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
    }
}
