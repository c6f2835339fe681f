/*
 * Connects .NET event handlers to a COM object's outgoing event interface through the connection
 * point that its container exposes for one fixed interface id. Every add accessor goes through
 * AddSinkHelper, which finds the connection point on first use, creates a fresh sink helper,
 * advises it and stores that helper with the one delegate it was given. Every remove accessor goes
 * through RemoveSinkHelper, which finds the first helper holding an equal delegate for that event,
 * unadvises it by its cookie and, when that was the last helper, releases the connection point.
 * Both run under a lock on this instance, and they share the connection point, the helper list and
 * the cookies.
 */
using System;
using System.Runtime.InteropServices;
using System.Collections;
using AxSID;

namespace AxSID
{
    [ComVisible(false)]
    internal sealed partial class __DVTSID_EventProvider : __DVTSID_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor and never changed; Init asks it for the connection point
        /// again each time the provider has to reconnect.
        /// </summary>
        UCOMIConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per successful add, in add order. It is null until the first add
        /// and null again after the last remove, so every reader must allow for null.
        /// </summary>
        ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null before the first add and after the last remove; AddSinkHelper treats null as the
        /// signal to call Init.
        /// </summary>
        UCOMIConnectionPoint m_ConnectionPoint;

        #region __DVTSID_EventProvider Constructor(object)
        public __DVTSID_EventProvider(object container)
        {
            // The cast throws InvalidCastException if the object does not support the container
            // interface, so a wrong container fails here rather than on the first event add.
            m_ConnectionPointContainer = (UCOMIConnectionPointContainer)container;
        }
        #endregion

        #region Private Member Functions

        #region Init()
        /// <summary>
        /// Called only from AddSinkHelper, under the lock and only while the connection point is
        /// null. It looks up the connection point for the interface id below and starts a new,
        /// empty helper list.
        /// </summary>
        private void Init()
        {
            #region connectionPoint
            UCOMIConnectionPoint connectionPoint = null;
            #endregion //connectionPoint

            #region cGuid
            // The interface id is built from its 16 bytes in System.Guid's byte-array order.
            Guid cGuid = new System.Guid(new byte[] {
                                                        86,
                                                        91,
                                                        143,
                                                        91,
                                                        240,
                                                        70,
                                                        40,
                                                        73,
                                                        150,
                                                        165,
                                                        46,
                                                        55,
                                                        233,
                                                        224,
                                                        116,
                                                        88});
            #endregion //cGuid

            // The result goes into the field only after the call returns, so if the lookup throws,
            // the field stays null and the next add tries Init again.
            m_ConnectionPointContainer.FindConnectionPoint(ref cGuid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;

            m_aEventSinkHelpers = new ArrayList();
        }
        #endregion //END METHOD -> Init()

        #region AddSinkHelper()
        /// <summary>
        /// Each add gets its own helper and its own Advise cookie, even for a handler already
        /// added. Adding the same handler to Click twice, for example, leaves two helpers in the
        /// list, each advised separately.
        /// </summary>
        private void AddSinkHelper(Action<__DVTSID_SinkHelper> setDelegate)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                __DVTSID_SinkHelper sinkHelper = new __DVTSID_SinkHelper();
                int cookie = 0;
                // The cookie returned here is the only way to disconnect this helper later, so it
                // is stored on the helper before the helper goes into the list.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The callback sets only the one event field that this add is for, which is the
                // same field the matching remove accessor reads.
                setDelegate(sinkHelper);
                // The helper is added to the list only after Advise and the delegate assignment
                // have both completed; if either throws, the list does not change.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        #endregion //END METHOD -> AddSinkHelper()

        #region RemoveSinkHelper()
        /// <summary>
        /// getDelegate reads the same event field that the matching add wrote, so helpers made for
        /// other events are skipped whenever that field is null on them. Removing a handler that
        /// was never added changes nothing. Only the first match is removed, so a handler added
        /// twice needs two removes.
        /// </summary>
        private void RemoveSinkHelper(Func<__DVTSID_SinkHelper, Delegate> getDelegate, Delegate value)
        {
            lock (this)
            {
                // Count is read before any removal. "count <= 1" therefore means the helper being
                // removed was the only one left. Before the first add, or after the last remove,
                // there is no list, count is 0 and nothing changes.
                int count = m_aEventSinkHelpers?.Count ?? 0;
                for (int index = 0; index < count; index++)
                {
                    __DVTSID_SinkHelper sinkHelper = (__DVTSID_SinkHelper)m_aEventSinkHelpers[index];
                    Delegate current = getDelegate(sinkHelper);
                    // Delegate equality compares target and method, so a separately created
                    // delegate for the same method and target also matches.
                    if (current != null && current.Equals(value))
                    {
                        // The loop stops right after this removal, so the indices of later items,
                        // shifted down by RemoveAt, are never read.
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (count <= 1)
                        {
                            // Releasing the connection point and nulling both fields puts the
                            // provider back in its starting state, so the next add runs Init again
                            // and gets a fresh connection point from the container.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        #endregion //END METHOD -> RemoveSinkHelper()
        #endregion //END REGION -> Private Member Functions

        #region Events
        /// <summary>
        /// Every event below pairs its add and remove through one dedicated helper field, so a
        /// handler on one event never matches or disconnects a handler on another.
        /// </summary>
        public event __DVTSID_InitPropertiesEventHandler InitProperties
        {
            add { AddSinkHelper(h => h.m_InitPropertiesDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_InitPropertiesDelegate, value); }
        }

        public event __DVTSID_ReadPropertiesEventHandler ReadProperties
        {
            add { AddSinkHelper(h => h.m_ReadPropertiesDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_ReadPropertiesDelegate, value); }
        }

        public event __DVTSID_WritePropertiesEventHandler WriteProperties
        {
            add { AddSinkHelper(h => h.m_WritePropertiesDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_WritePropertiesDelegate, value); }
        }

        public event __DVTSID_OnStartStopTaskNakEventHandler OnStartStopTaskNak
        {
            add { AddSinkHelper(h => h.m_OnStartStopTaskNakDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnStartStopTaskNakDelegate, value); }
        }

        public event __DVTSID_OnStartStopTaskAckEventHandler OnStartStopTaskAck
        {
            add { AddSinkHelper(h => h.m_OnStartStopTaskAckDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnStartStopTaskAckDelegate, value); }
        }

        public event __DVTSID_OnRenameSelectedProductNakEventHandler OnRenameSelectedProductNak
        {
            add { AddSinkHelper(h => h.m_OnRenameSelectedProductNakDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnRenameSelectedProductNakDelegate, value); }
        }

        public event __DVTSID_OnRenameSelectedProductAckEventHandler OnRenameSelectedProductAck
        {
            add { AddSinkHelper(h => h.m_OnRenameSelectedProductAckDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnRenameSelectedProductAckDelegate, value); }
        }

        public event __DVTSID_OnConnectEventHandler OnConnect
        {
            add { AddSinkHelper(h => h.m_OnConnectDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnConnectDelegate, value); }
        }

        public event __DVTSID_OnPaintEventHandler OnPaint
        {
            add { AddSinkHelper(h => h.m_OnPaintDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnPaintDelegate, value); }
        }

        public event __DVTSID_OnInspectModeNakEventHandler OnInspectModeNak
        {
            add { AddSinkHelper(h => h.m_OnInspectModeNakDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnInspectModeNakDelegate, value); }
        }

        public event __DVTSID_OnInspectModeAckEventHandler OnInspectModeAck
        {
            add { AddSinkHelper(h => h.m_OnInspectModeAckDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnInspectModeAckDelegate, value); }
        }

        public event __DVTSID_OnTriggerModeNakEventHandler OnTriggerModeNak
        {
            add { AddSinkHelper(h => h.m_OnTriggerModeNakDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnTriggerModeNakDelegate, value); }
        }

        public event __DVTSID_OnTriggerModeAckEventHandler OnTriggerModeAck
        {
            add { AddSinkHelper(h => h.m_OnTriggerModeAckDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnTriggerModeAckDelegate, value); }
        }

        public event __DVTSID_OnProductSelectNakEventHandler OnProductSelectNak
        {
            add { AddSinkHelper(h => h.m_OnProductSelectNakDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnProductSelectNakDelegate, value); }
        }

        public event __DVTSID_OnProductSelectAckEventHandler OnProductSelectAck
        {
            add { AddSinkHelper(h => h.m_OnProductSelectAckDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnProductSelectAckDelegate, value); }
        }

        public event __DVTSID_OnProductQueryNakEventHandler OnProductQueryNak
        {
            add { AddSinkHelper(h => h.m_OnProductQueryNakDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnProductQueryNakDelegate, value); }
        }

        /// <summary>
        /// OnProductQueryAck2 and OnProductQueryAck use separate helper fields, so the same handler
        /// can be on both and removing it from one leaves the other connected.
        /// </summary>
        public event __DVTSID_OnProductQueryAck2EventHandler OnProductQueryAck2
        {
            add { AddSinkHelper(h => h.m_OnProductQueryAck2Delegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnProductQueryAck2Delegate, value); }
        }

        public event __DVTSID_OnProductQueryAckEventHandler OnProductQueryAck
        {
            add { AddSinkHelper(h => h.m_OnProductQueryAckDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnProductQueryAckDelegate, value); }
        }

        public event __DVTSID_OnTriggerNakEventHandler OnTriggerNak
        {
            add { AddSinkHelper(h => h.m_OnTriggerNakDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnTriggerNakDelegate, value); }
        }

        public event __DVTSID_OnTriggerAckEventHandler OnTriggerAck
        {
            add { AddSinkHelper(h => h.m_OnTriggerAckDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnTriggerAckDelegate, value); }
        }

        public event __DVTSID_OnImageWithInfoEventHandler OnImageWithInfo
        {
            add { AddSinkHelper(h => h.m_OnImageWithInfoDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnImageWithInfoDelegate, value); }
        }

        /// <summary>
        /// OnImage2, OnImageWithInfo and OnImage each have their own field as well; adding one
        /// handler to all three opens three connections, and each must be removed on its own.
        /// </summary>
        public event __DVTSID_OnImage2EventHandler OnImage2
        {
            add { AddSinkHelper(h => h.m_OnImage2Delegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnImage2Delegate, value); }
        }

        public event __DVTSID_OnImageEventHandler OnImage
        {
            add { AddSinkHelper(h => h.m_OnImageDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OnImageDelegate, value); }
        }

        /// <summary>
        /// The drag, click and mouse events follow the same path, so handling frequent events such
        /// as MouseMove from several handlers means one advised helper per handler.
        /// </summary>
        public event __DVTSID_DragEventHandler Drag
        {
            add { AddSinkHelper(h => h.m_DragDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_DragDelegate, value); }
        }

        public event __DVTSID_ClickEventHandler Click
        {
            add { AddSinkHelper(h => h.m_ClickDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_ClickDelegate, value); }
        }

        public event __DVTSID_MouseUpEventHandler MouseUp
        {
            add { AddSinkHelper(h => h.m_MouseUpDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_MouseUpDelegate, value); }
        }

        public event __DVTSID_MouseMoveEventHandler MouseMove
        {
            add { AddSinkHelper(h => h.m_MouseMoveDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_MouseMoveDelegate, value); }
        }

        public event __DVTSID_MouseDownEventHandler MouseDown
        {
            add { AddSinkHelper(h => h.m_MouseDownDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_MouseDownDelegate, value); }
        }
        #endregion //END REGION -> Events

        #region Dispose()
        /// <summary>
        /// Finalize runs before GC.SuppressFinalize, so if Finalize throws, the runtime's finalizer
        /// for this instance stays scheduled.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            GC.SuppressFinalize(this);
        }
        #endregion //END METHOD -> Dispose()
    }
}
