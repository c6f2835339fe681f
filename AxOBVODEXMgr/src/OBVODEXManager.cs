namespace AxOBVODEXMgr
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The coclass interface of the control: its own interface and its events in one type, with
    /// the GUID of _OBVODEXManager. CoClass lets "new OBVODEXManager()" create OBVODEXManagerClass.
    /// </summary>
    [ComImport()]
    [Guid("04D2C1F2-ADF4-4396-B760-17395ED0CC15")]
    [CoClass(typeof(OBVODEXManagerClass))]
    public interface OBVODEXManager : _OBVODEXManager, __OBVODEXManager_Event
    {
    }

    /// <summary>
    /// The control's events as managed events, one per method of __OBVODEXManager.
    /// ComEventInterface tells the runtime that __OBVODEXManager_EventProvider serves them by
    /// advising a sink helper on the control's __OBVODEXManager connection point.
    /// </summary>
    [ComEventInterface(typeof(__OBVODEXManager), typeof(__OBVODEXManager_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __OBVODEXManager_Event
    {
        event __OBVODEXManager_BrowseAckEventHandler BrowseAck;
        event __OBVODEXManager_BrowseNakEventHandler BrowseNak;
        event __OBVODEXManager_EditSysAckEventHandler EditSysAck;
        event __OBVODEXManager_EditSysNakEventHandler EditSysNak;
        event __OBVODEXManager_RestoreSystemFileAckEventHandler RestoreSystemFileAck;
        event __OBVODEXManager_RestoreSystemFileNakEventHandler RestoreSystemFileNak;
        event __OBVODEXManager_BackupSystemFileAckEventHandler BackupSystemFileAck;
        event __OBVODEXManager_BackupSystemFileNakEventHandler BackupSystemFileNak;
        event __OBVODEXManager_SystemCrashedEventHandler SystemCrashed;
        event __OBVODEXManager_SystemCrashedWithLogEventHandler SystemCrashedWithLog;
        event __OBVODEXManager_DiagnosticsAckEventHandler DiagnosticsAck;
        event __OBVODEXManager_DiagnosticsNakEventHandler DiagnosticsNak;
        event __OBVODEXManager_FirmwareLoadAckEventHandler FirmwareLoadAck;
        event __OBVODEXManager_FirmwareLoadNakEventHandler FirmwareLoadNak;
    }
}
