/*
 * Turns managed event subscriptions into COM connection-point advisories for the control's
 * outgoing interface. The constructor keeps only the connection-point container; the first add_
 * call runs Init to look up the connection point and create the helper list, and each add_ then
 * advises one new sink helper carrying the caller's delegate in the field for that one event. Each
 * remove_ unadvises the first helper holding an equal delegate and, once the list is empty,
 * releases the connection point so a later add_ looks it up again. Every add_, remove_ and the
 * Finalize called from Dispose lock the provider itself.
 */
namespace AxOBVODEXMgr
{
	internal sealed partial class __OBVODEXManager_EventProvider : AxOBVODEXMgr.__OBVODEXManager_Event, System.IDisposable
	{
		/// <summary>
		/// Subscribes one handler: lazily connects, advises a fresh sink helper and records it.
		/// Adding the same handler twice creates two helpers with two cookies, so the control calls
		/// it twice until remove_FirmwareLoadNak has been called twice.
		/// </summary>
		public void add_FirmwareLoadNak(__OBVODEXManager_FirmwareLoadNakEventHandler handler)
		{
			// Locking the provider itself serializes this with every other add_, remove_ and
			// Finalize, which all read and replace m_ConnectionPoint and m_aEventSinkHelpers.
			System.Threading.Monitor.Enter(this);
			try
			{
				// Null before the first subscription and again after the last one is removed, so
				// Init runs on each transition from no subscribers to one.
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				// Each subscription gets its own helper; only the FirmwareLoadNak field is set on
				// it, so the control's other callbacks reaching this helper find their fields
				// null.
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				// The connection point keeps the helper as a sink and returns the cookie that
				// identifies this one advisory.
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				// The cookie is what remove_ and Finalize pass to Unadvise; without it the
				// advisory could not be undone.
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_FirmwareLoadNakDelegate = handler;
				// The helper joins the list only after Advise succeeded; if Init or Advise throws,
				// nothing is recorded and the finally block still releases the lock.
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Unsubscribes one handler. Nothing happens when no helper holds an equal delegate,
		/// including when nothing was ever added.
		/// </summary>
		public void remove_FirmwareLoadNak(__OBVODEXManager_FirmwareLoadNakEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// The list is null before the first add_ and after the last remove_, and is then
				// treated as empty so the loop does not run.
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					// Helpers created for other events have a null field here and are skipped;
					// Delegate.Equals matches a delegate with the same target object and method,
					// not only the identical instance.
					if (sinkHelper.m_FirmwareLoadNakDelegate != null && sinkHelper.m_FirmwareLoadNakDelegate.Equals(handler))
					{
						// Taking the helper out of the list before Unadvise keeps the list and the
						// live advisories in step for Finalize, which unadvises whatever is still
						// listed.
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						// count was read before RemoveAt, so count <= 1 means the list is now
						// empty. Example: two handlers listed, removing the first sees count 2 and
						// keeps the connection; removing the second sees count 1 and releases it.
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							// Clearing both fields returns the provider to its initial state,
							// which the null test in every add_ relies on to call Init again.
							m_aEventSinkHelpers = null;
						}
						// Only the first match is removed, and the break also stops the loop from
						// indexing past the shortened list.
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same pattern as add_FirmwareLoadNak, but the delegate goes into
		/// m_FirmwareLoadAckDelegate, so each helper still serves exactly one event.
		/// </summary>
		public void add_FirmwareLoadAck(__OBVODEXManager_FirmwareLoadAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_FirmwareLoadAckDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// The list is shared by all events: with one FirmwareLoadAck and one FirmwareLoadNak
		/// helper, removing the Ack handler sees count 2 and leaves the connection open for the Nak
		/// one.
		/// </summary>
		public void remove_FirmwareLoadAck(__OBVODEXManager_FirmwareLoadAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_FirmwareLoadAckDelegate != null && sinkHelper.m_FirmwareLoadAckDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_DiagnosticsNakDelegate.
		/// </summary>
		public void add_DiagnosticsNak(__OBVODEXManager_DiagnosticsNakEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_DiagnosticsNakDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Matches only on m_DiagnosticsNakDelegate, so an equal delegate subscribed under a
		/// different event is left in place.
		/// </summary>
		public void remove_DiagnosticsNak(__OBVODEXManager_DiagnosticsNakEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_DiagnosticsNakDelegate != null && sinkHelper.m_DiagnosticsNakDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_DiagnosticsAckDelegate.
		/// </summary>
		public void add_DiagnosticsAck(__OBVODEXManager_DiagnosticsAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_DiagnosticsAckDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same removal steps, matching on m_DiagnosticsAckDelegate.
		/// </summary>
		public void remove_DiagnosticsAck(__OBVODEXManager_DiagnosticsAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_DiagnosticsAckDelegate != null && sinkHelper.m_DiagnosticsAckDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_SystemCrashedWithLogDelegate,
		/// separate from the SystemCrashed field, so each event needs its own subscription.
		/// </summary>
		public void add_SystemCrashedWithLog(__OBVODEXManager_SystemCrashedWithLogEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_SystemCrashedWithLogDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same removal steps, matching on m_SystemCrashedWithLogDelegate.
		/// </summary>
		public void remove_SystemCrashedWithLog(__OBVODEXManager_SystemCrashedWithLogEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_SystemCrashedWithLogDelegate != null && sinkHelper.m_SystemCrashedWithLogDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_SystemCrashedDelegate.
		/// </summary>
		public void add_SystemCrashed(__OBVODEXManager_SystemCrashedEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_SystemCrashedDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same removal steps, matching on m_SystemCrashedDelegate; the connection is released only
		/// if no helper for any event remains.
		/// </summary>
		public void remove_SystemCrashed(__OBVODEXManager_SystemCrashedEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_SystemCrashedDelegate != null && sinkHelper.m_SystemCrashedDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_BackupSystemFileNakDelegate.
		/// </summary>
		public void add_BackupSystemFileNak(__OBVODEXManager_BackupSystemFileNakEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_BackupSystemFileNakDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same removal steps, matching on m_BackupSystemFileNakDelegate.
		/// </summary>
		public void remove_BackupSystemFileNak(__OBVODEXManager_BackupSystemFileNakEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_BackupSystemFileNakDelegate != null && sinkHelper.m_BackupSystemFileNakDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_BackupSystemFileAckDelegate.
		/// </summary>
		public void add_BackupSystemFileAck(__OBVODEXManager_BackupSystemFileAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_BackupSystemFileAckDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same removal steps, matching on m_BackupSystemFileAckDelegate.
		/// </summary>
		public void remove_BackupSystemFileAck(__OBVODEXManager_BackupSystemFileAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_BackupSystemFileAckDelegate != null && sinkHelper.m_BackupSystemFileAckDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_RestoreSystemFileNakDelegate.
		/// </summary>
		public void add_RestoreSystemFileNak(__OBVODEXManager_RestoreSystemFileNakEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_RestoreSystemFileNakDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same removal steps, matching on m_RestoreSystemFileNakDelegate.
		/// </summary>
		public void remove_RestoreSystemFileNak(__OBVODEXManager_RestoreSystemFileNakEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_RestoreSystemFileNakDelegate != null && sinkHelper.m_RestoreSystemFileNakDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_RestoreSystemFileAckDelegate.
		/// </summary>
		public void add_RestoreSystemFileAck(__OBVODEXManager_RestoreSystemFileAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_RestoreSystemFileAckDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same removal steps, matching on m_RestoreSystemFileAckDelegate.
		/// </summary>
		public void remove_RestoreSystemFileAck(__OBVODEXManager_RestoreSystemFileAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_RestoreSystemFileAckDelegate != null && sinkHelper.m_RestoreSystemFileAckDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_EditSysNakDelegate.
		/// </summary>
		public void add_EditSysNak(__OBVODEXManager_EditSysNakEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_EditSysNakDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same removal steps, matching on m_EditSysNakDelegate.
		/// </summary>
		public void remove_EditSysNak(__OBVODEXManager_EditSysNakEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_EditSysNakDelegate != null && sinkHelper.m_EditSysNakDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_EditSysAckDelegate.
		/// </summary>
		public void add_EditSysAck(__OBVODEXManager_EditSysAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_EditSysAckDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same removal steps, matching on m_EditSysAckDelegate.
		/// </summary>
		public void remove_EditSysAck(__OBVODEXManager_EditSysAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_EditSysAckDelegate != null && sinkHelper.m_EditSysAckDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_BrowseNakDelegate.
		/// </summary>
		public void add_BrowseNak(__OBVODEXManager_BrowseNakEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_BrowseNakDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same removal steps, matching on m_BrowseNakDelegate.
		/// </summary>
		public void remove_BrowseNak(__OBVODEXManager_BrowseNakEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_BrowseNakDelegate != null && sinkHelper.m_BrowseNakDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps; the handler is stored in m_BrowseAckDelegate.
		/// </summary>
		public void add_BrowseAck(__OBVODEXManager_BrowseAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					this.Init();
				}
				__OBVODEXManager_SinkHelper sinkHelper = new __OBVODEXManager_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_BrowseAckDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same removal steps, matching on m_BrowseAckDelegate; an unmatched handler leaves the
		/// list and connection untouched.
		/// </summary>
		public void remove_BrowseAck(__OBVODEXManager_BrowseAckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers?.Count ?? 0;
				for (int i = 0; i < count; i++)
				{
					__OBVODEXManager_SinkHelper sinkHelper = (__OBVODEXManager_SinkHelper)m_aEventSinkHelpers[i];
					if (sinkHelper.m_BrowseAckDelegate != null && sinkHelper.m_BrowseAckDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Looks up the connection point and starts an empty helper list; called only from add_
		/// methods while the lock is held and m_ConnectionPoint is null.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint connectionPoint = null;
			// This fixed interface id is what selects the connection point on the container; every
			// sink helper is advised on that one point.
			System.Guid riid = new System.Guid(new byte[16] { 125, 124, 105, 162, 213, 187, 116, 77, 163, 29, 48, 117, 148, 121, 76, 119 });
			// FindConnectionPoint returns the point through the out parameter; if the container
			// does not support the id, the call fails and the calling add_ throws before anything
			// is recorded.
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out connectionPoint);
			m_ConnectionPoint = connectionPoint;
			// A new list on each Init, so helpers from an earlier connection are never mixed with
			// a new one.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		/// <summary>
		/// Stores the container only; no COM call is made until the first handler is added.
		/// </summary>
		public __OBVODEXManager_EventProvider(object connectionPointContainerObject)
		{
			// The cast throws if the object passed in does not implement the connection-point
			// container interface.
			m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)connectionPointContainerObject;
		}

		/// <summary>
		/// Runs the teardown in Finalize, which unadvises every listed helper and releases the
		/// connection point while swallowing any exception.
		/// </summary>
		public void Dispose()
		{
			Finalize();
			// Finalize has already done the teardown, so the garbage collector is told not to
			// finalize this object.
			System.GC.SuppressFinalize(this);
		}

		/// <summary>
		/// Set once by the constructor and used only by Init to find the connection point.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;

		/// <summary>
		/// Holds one sink helper per live subscription across all events; null until the first add_
		/// and after the last remove_, and non-null exactly when m_ConnectionPoint is.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;

		/// <summary>
		/// The point every helper is advised on; released and cleared by the last remove_, released
		/// without clearing by Finalize.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
	}
}
