/*
 * Receives calls through the __OBVODEXManager interface and forwards each one to a matching
 * delegate field, so the notifications reach whatever handlers are stored there. Each method
 * checks its own delegate for null and drops the call if no handler is set. The string and short
 * arguments pass through unchanged, and a handler that writes to a ref short changes the caller's
 * value. Handlers are attached by assigning the public fields directly, and the internal
 * constructor starts them all at null, with m_dwCookie at 0.
 */
namespace AxOBVODEXMgr
{
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;

    /// <summary>
    /// ClassInterfaceType.None means COM clients see this object only through the interfaces it
    /// implements, not through a generated class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __OBVODEXManager_SinkHelper : __OBVODEXManager
    {
        /// <summary>
        /// The constructor sets this to 0 and this class never changes it, so any other value is
        /// written by code that holds the sink.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Each delegate field pairs with the sink method of the same event name; assigning a field
        /// replaces any earlier handler, while += combines several handlers that then run in order.
        /// </summary>
        public __OBVODEXManager_FirmwareLoadNakEventHandler m_FirmwareLoadNakDelegate;

        public __OBVODEXManager_FirmwareLoadAckEventHandler m_FirmwareLoadAckDelegate;

        public __OBVODEXManager_DiagnosticsNakEventHandler m_DiagnosticsNakDelegate;

        public __OBVODEXManager_DiagnosticsAckEventHandler m_DiagnosticsAckDelegate;

        public __OBVODEXManager_SystemCrashedWithLogEventHandler m_SystemCrashedWithLogDelegate;

        public __OBVODEXManager_SystemCrashedEventHandler m_SystemCrashedDelegate;

        public __OBVODEXManager_BackupSystemFileNakEventHandler m_BackupSystemFileNakDelegate;

        public __OBVODEXManager_BackupSystemFileAckEventHandler m_BackupSystemFileAckDelegate;

        public __OBVODEXManager_RestoreSystemFileNakEventHandler m_RestoreSystemFileNakDelegate;

        public __OBVODEXManager_RestoreSystemFileAckEventHandler m_RestoreSystemFileAckDelegate;

        public __OBVODEXManager_EditSysNakEventHandler m_EditSysNakDelegate;

        public __OBVODEXManager_EditSysAckEventHandler m_EditSysAckDelegate;

        public __OBVODEXManager_BrowseNakEventHandler m_BrowseNakDelegate;

        public __OBVODEXManager_BrowseAckEventHandler m_BrowseAckDelegate;

        /// <summary>
        /// Being internal, only this assembly can create the sink; the explicit assignments restore
        /// what are already the default field values.
        /// </summary>
        internal __OBVODEXManager_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_FirmwareLoadNakDelegate = null;
            this.m_FirmwareLoadAckDelegate = null;
            this.m_DiagnosticsNakDelegate = null;
            this.m_DiagnosticsAckDelegate = null;
            this.m_SystemCrashedWithLogDelegate = null;
            this.m_SystemCrashedDelegate = null;
            this.m_BackupSystemFileNakDelegate = null;
            this.m_BackupSystemFileAckDelegate = null;
            this.m_RestoreSystemFileNakDelegate = null;
            this.m_RestoreSystemFileAckDelegate = null;
            this.m_EditSysNakDelegate = null;
            this.m_EditSysAckDelegate = null;
            this.m_BrowseNakDelegate = null;
            this.m_BrowseAckDelegate = null;
        }

        /// <summary>
        /// If several handlers are combined, each sees b as the previous one left it, and the final
        /// value returns to whoever called this method.
        /// </summary>
        public void FirmwareLoadNak(string a, ref short b)
        {
            // With no handler assigned, the notification is ignored and b goes back to the caller
            // unchanged.
            if (this.m_FirmwareLoadNakDelegate != null)
            {
                this.m_FirmwareLoadNakDelegate(a, ref b);
            }
        }

        public void FirmwareLoadAck(string a)
        {
            if (this.m_FirmwareLoadAckDelegate != null)
            {
                this.m_FirmwareLoadAckDelegate(a);
            }
        }

        public void DiagnosticsNak(string a, ref short b)
        {
            if (this.m_DiagnosticsNakDelegate != null)
            {
                this.m_DiagnosticsNakDelegate(a, ref b);
            }
        }

        public void DiagnosticsAck(string a)
        {
            if (this.m_DiagnosticsAckDelegate != null)
            {
                this.m_DiagnosticsAckDelegate(a);
            }
        }

        /// <summary>
        /// All three arguments pass by value, so the handler cannot change what the caller holds.
        /// </summary>
        public void SystemCrashedWithLog(string a, short b, string c)
        {
            if (this.m_SystemCrashedWithLogDelegate != null)
            {
                this.m_SystemCrashedWithLogDelegate(a, b, c);
            }
        }

        public void SystemCrashed(string a, short b)
        {
            if (this.m_SystemCrashedDelegate != null)
            {
                this.m_SystemCrashedDelegate(a, b);
            }
        }

        public void BackupSystemFileNak(string a, ref short b)
        {
            if (this.m_BackupSystemFileNakDelegate != null)
            {
                this.m_BackupSystemFileNakDelegate(a, ref b);
            }
        }

        public void BackupSystemFileAck(string a)
        {
            if (this.m_BackupSystemFileAckDelegate != null)
            {
                this.m_BackupSystemFileAckDelegate(a);
            }
        }

        public void RestoreSystemFileNak(string a, ref short b)
        {
            if (this.m_RestoreSystemFileNakDelegate != null)
            {
                this.m_RestoreSystemFileNakDelegate(a, ref b);
            }
        }

        public void RestoreSystemFileAck(string a)
        {
            if (this.m_RestoreSystemFileAckDelegate != null)
            {
                this.m_RestoreSystemFileAckDelegate(a);
            }
        }

        public void EditSysNak(string a, ref short b)
        {
            if (this.m_EditSysNakDelegate != null)
            {
                this.m_EditSysNakDelegate(a, ref b);
            }
        }

        public void EditSysAck(string a)
        {
            if (this.m_EditSysAckDelegate != null)
            {
                this.m_EditSysAckDelegate(a);
            }
        }

        /// <summary>
        /// Unlike the other Nak methods, this takes no string, only a ref short whose changes by
        /// the handler reach the caller.
        /// </summary>
        public void BrowseNak(ref short a)
        {
            if (this.m_BrowseNakDelegate != null)
            {
                this.m_BrowseNakDelegate(ref a);
            }
        }

        /// <summary>
        /// Here the short is passed by value, so unlike BrowseNak nothing the handler does flows
        /// back to the caller.
        /// </summary>
        public void BrowseAck(short a)
        {
            if (this.m_BrowseAckDelegate != null)
            {
                this.m_BrowseAckDelegate(a);
            }
        }
    }
}
