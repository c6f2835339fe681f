using System;
using System.Runtime.InteropServices;

namespace AxSID
{
    internal sealed partial class __DVTSID_EventProvider
    {
        #region Finalize()
        /// <summary>
        /// Called by Dispose. Unadvises every sink helper still connected and releases the
        /// connection point, under the same lock as AddSinkHelper and RemoveSinkHelper. Nothing is
        /// thrown out of it: the control may already be gone when the provider is disposed.
        /// </summary>
        public void Finalize()
        {
            lock (this)
            {
                try
                {
                    if (m_ConnectionPoint != null)
                    {
                        foreach (__DVTSID_SinkHelper sinkHelper in m_aEventSinkHelpers)
                        {
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
            }
        }
        #endregion //END METHOD -> Finalize()
    }
}
