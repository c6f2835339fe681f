/*
 * Turns each incoming call from the component into an event-argument object and hands it to the
 * matching RaiseOn method of the parent control. The Nak calls have a ref error code: it is copied
 * into the event object before the raise and copied back after, so handlers can change what the
 * caller gets. The Ack, crash and browse-result calls only pass their values along.
 */
using System.Windows.Forms;
using AxOBVODEXMgr;
namespace AxAxOBVODEXMgr
{
	/// <summary>
	/// Receives the component's event calls through __OBVODEXManager and re-raises each one on the
	/// parent control, with the parent as sender.
	/// </summary>
	public class AxOBVODEXManagerEventMulticaster : __OBVODEXManager
	{
		/// <summary>
		/// The only state; it is set once in the constructor, and every method forwards through it.
		/// </summary>
		AxOBVODEXManager parent;

		public AxOBVODEXManagerEventMulticaster(AxOBVODEXManager parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// Copies e.error back after the raise so a value a handler stored there reaches the caller
		/// through ref; if a handler sets e.error to 0, the caller's error becomes 0.
		/// </summary>
		public virtual void FirmwareLoadNak(string mACAddress,ref short error)
		{
			__OBVODEXManager_FirmwareLoadNakEvent e = 
				new __OBVODEXManager_FirmwareLoadNakEvent(mACAddress,error);
			parent.RaiseOnFirmwareLoadNak(parent, e);
			// Must come after the raise; read earlier, any change made by a handler would be lost.
			error = e.error;
		}

		/// <summary>
		/// Ack calls have no ref parameter, so nothing flows back from handlers.
		/// </summary>
		public virtual void FirmwareLoadAck(string mACAddress)
		{
			__OBVODEXManager_FirmwareLoadAckEvent e = 
				new __OBVODEXManager_FirmwareLoadAckEvent(mACAddress);
			parent.RaiseOnFirmwareLoadAck(parent, e);
		}

		public virtual void DiagnosticsNak(string mACAddress,ref short error)
		{
			__OBVODEXManager_DiagnosticsNakEvent e = 
				new __OBVODEXManager_DiagnosticsNakEvent(mACAddress,error);
			parent.RaiseOnDiagnosticsNak(parent, e);
			error = e.error;
		}

		public virtual void DiagnosticsAck(string mACAddress)
		{
			__OBVODEXManager_DiagnosticsAckEvent e = 
				new __OBVODEXManager_DiagnosticsAckEvent(mACAddress);
			parent.RaiseOnDiagnosticsAck(parent, e);
		}

		/// <summary>
		/// The index and log text are passed along unchanged with the MAC address.
		/// </summary>
		public virtual void SystemCrashedWithLog(string mACAddress,short index,string log)
		{
			__OBVODEXManager_SystemCrashedWithLogEvent e = 
				new __OBVODEXManager_SystemCrashedWithLogEvent(mACAddress,index,log);
			parent.RaiseOnSystemCrashedWithLog(parent, e);
		}

		public virtual void SystemCrashed(string mACAddress,short index)
		{
			__OBVODEXManager_SystemCrashedEvent e = 
				new __OBVODEXManager_SystemCrashedEvent(mACAddress,index);
			parent.RaiseOnSystemCrashed(parent, e);
		}

		/// <summary>
		/// Same copy-in, copy-back pattern, keyed by IP address instead of MAC address.
		/// </summary>
		public virtual void BackupSystemFileNak(string ipAddress,ref short error)
		{
			__OBVODEXManager_BackupSystemFileNakEvent e = 
				new __OBVODEXManager_BackupSystemFileNakEvent(ipAddress,error);
			parent.RaiseOnBackupSystemFileNak(parent, e);
			error = e.error;
		}

		public virtual void BackupSystemFileAck(string ipAddress)
		{
			__OBVODEXManager_BackupSystemFileAckEvent e = 
				new __OBVODEXManager_BackupSystemFileAckEvent(ipAddress);
			parent.RaiseOnBackupSystemFileAck(parent, e);
		}

		public virtual void RestoreSystemFileNak(string ipAddress,ref short error)
		{
			__OBVODEXManager_RestoreSystemFileNakEvent e = 
				new __OBVODEXManager_RestoreSystemFileNakEvent(ipAddress,error);
			parent.RaiseOnRestoreSystemFileNak(parent, e);
			error = e.error;
		}

		public virtual void RestoreSystemFileAck(string ipAddress)
		{
			__OBVODEXManager_RestoreSystemFileAckEvent e = 
				new __OBVODEXManager_RestoreSystemFileAckEvent(ipAddress);
			parent.RaiseOnRestoreSystemFileAck(parent, e);
		}

		public virtual void EditSysNak(string mACAddress,ref short error)
		{
			__OBVODEXManager_EditSysNakEvent e = 
				new __OBVODEXManager_EditSysNakEvent(mACAddress,error);
			parent.RaiseOnEditSysNak(parent, e);
			error = e.error;
		}

		public virtual void EditSysAck(string mACAddress)
		{
			__OBVODEXManager_EditSysAckEvent e = 
				new __OBVODEXManager_EditSysAckEvent(mACAddress);
			parent.RaiseOnEditSysAck(parent, e);
		}

		/// <summary>
		/// Carries only the error code, with no address, but uses the same copy-back step.
		/// </summary>
		public virtual void BrowseNak(ref short error)
		{
			__OBVODEXManager_BrowseNakEvent e = 
				new __OBVODEXManager_BrowseNakEvent(error);
			parent.RaiseOnBrowseNak(parent, e);
			error = e.error;
		}

		/// <summary>
		/// The count is passed through as given; handlers cannot change it.
		/// </summary>
		public virtual void BrowseAck(short numSys)
		{
			__OBVODEXManager_BrowseAckEvent e = 
				new __OBVODEXManager_BrowseAckEvent(numSys);
			parent.RaiseOnBrowseAck(parent, e);
		}
	}
}
