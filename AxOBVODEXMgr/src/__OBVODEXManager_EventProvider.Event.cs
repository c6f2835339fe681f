namespace AxOBVODEXMgr
{
	/// <summary>
	/// The part of the event provider that joins it to __OBVODEXManager_Event: each event forwards
	/// to the add_X and remove_X method of the same name, and Finalize releases what the
	/// subscriptions hold.
	/// </summary>
	internal sealed partial class __OBVODEXManager_EventProvider
	{
		event __OBVODEXManager_BrowseAckEventHandler __OBVODEXManager_Event.BrowseAck
		{
			add { add_BrowseAck(value); }
			remove { remove_BrowseAck(value); }
		}

		event __OBVODEXManager_BrowseNakEventHandler __OBVODEXManager_Event.BrowseNak
		{
			add { add_BrowseNak(value); }
			remove { remove_BrowseNak(value); }
		}

		event __OBVODEXManager_EditSysAckEventHandler __OBVODEXManager_Event.EditSysAck
		{
			add { add_EditSysAck(value); }
			remove { remove_EditSysAck(value); }
		}

		event __OBVODEXManager_EditSysNakEventHandler __OBVODEXManager_Event.EditSysNak
		{
			add { add_EditSysNak(value); }
			remove { remove_EditSysNak(value); }
		}

		event __OBVODEXManager_RestoreSystemFileAckEventHandler __OBVODEXManager_Event.RestoreSystemFileAck
		{
			add { add_RestoreSystemFileAck(value); }
			remove { remove_RestoreSystemFileAck(value); }
		}

		event __OBVODEXManager_RestoreSystemFileNakEventHandler __OBVODEXManager_Event.RestoreSystemFileNak
		{
			add { add_RestoreSystemFileNak(value); }
			remove { remove_RestoreSystemFileNak(value); }
		}

		event __OBVODEXManager_BackupSystemFileAckEventHandler __OBVODEXManager_Event.BackupSystemFileAck
		{
			add { add_BackupSystemFileAck(value); }
			remove { remove_BackupSystemFileAck(value); }
		}

		event __OBVODEXManager_BackupSystemFileNakEventHandler __OBVODEXManager_Event.BackupSystemFileNak
		{
			add { add_BackupSystemFileNak(value); }
			remove { remove_BackupSystemFileNak(value); }
		}

		event __OBVODEXManager_SystemCrashedEventHandler __OBVODEXManager_Event.SystemCrashed
		{
			add { add_SystemCrashed(value); }
			remove { remove_SystemCrashed(value); }
		}

		event __OBVODEXManager_SystemCrashedWithLogEventHandler __OBVODEXManager_Event.SystemCrashedWithLog
		{
			add { add_SystemCrashedWithLog(value); }
			remove { remove_SystemCrashedWithLog(value); }
		}

		event __OBVODEXManager_DiagnosticsAckEventHandler __OBVODEXManager_Event.DiagnosticsAck
		{
			add { add_DiagnosticsAck(value); }
			remove { remove_DiagnosticsAck(value); }
		}

		event __OBVODEXManager_DiagnosticsNakEventHandler __OBVODEXManager_Event.DiagnosticsNak
		{
			add { add_DiagnosticsNak(value); }
			remove { remove_DiagnosticsNak(value); }
		}

		event __OBVODEXManager_FirmwareLoadAckEventHandler __OBVODEXManager_Event.FirmwareLoadAck
		{
			add { add_FirmwareLoadAck(value); }
			remove { remove_FirmwareLoadAck(value); }
		}

		event __OBVODEXManager_FirmwareLoadNakEventHandler __OBVODEXManager_Event.FirmwareLoadNak
		{
			add { add_FirmwareLoadNak(value); }
			remove { remove_FirmwareLoadNak(value); }
		}

		/// <summary>
		/// Called by Dispose. Unadvises every sink helper still connected and releases the
		/// connection point, under the same lock as the add and remove methods. Nothing is thrown
		/// out of it: the control may already be gone when the provider is disposed.
		/// </summary>
		public void Finalize()
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint != null)
				{
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
					}
					System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
