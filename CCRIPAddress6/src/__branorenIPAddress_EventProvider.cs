using System;
using System.Collections;
using System.Runtime.InteropServices;

namespace CCRIPAddress6
{
    /// <summary>
    /// The control's events as managed events, one per method of __branorenIPAddress.
    /// ComEventInterface tells the runtime that __branorenIPAddress_EventProvider serves them
    /// through the __branorenIPAddress connection point.
    /// </summary>
    [ComEventInterface(typeof(__branorenIPAddress), typeof(__branorenIPAddress_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __branorenIPAddress_Event
    {
        event __branorenIPAddress_ChangeEventHandler Change;
        event __branorenIPAddress_FieldLostFocusEventHandler FieldLostFocus;
        event __branorenIPAddress_FieldGotFocusEventHandler FieldGotFocus;
        event __branorenIPAddress_ClickEventHandler Click;
        event __branorenIPAddress_DblClickEventHandler DblClick;
        event __branorenIPAddress_MouseDownEventHandler MouseDown;
        event __branorenIPAddress_MouseMoveEventHandler MouseMove;
        event __branorenIPAddress_MouseUpEventHandler MouseUp;
        event __branorenIPAddress_KeyDownEventHandler KeyDown;
        event __branorenIPAddress_KeyPressEventHandler KeyPress;
        event __branorenIPAddress_KeyUpEventHandler KeyUp;
        event __branorenIPAddress_OLEDragOverEventHandler OLEDragOver;
        event __branorenIPAddress_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event __branorenIPAddress_OLESetDataEventHandler OLESetData;
        event __branorenIPAddress_OLEStartDragEventHandler OLEStartDrag;
        event __branorenIPAddress_OLEDragDropEventHandler OLEDragDrop;
        event __branorenIPAddress_OLECompleteDragEventHandler OLECompleteDrag;
    }

    /// <summary>
    /// Serves __branorenIPAddress_Event: each subscription gets its own
    /// __branorenIPAddress_SinkHelper, advised on the control's connection point, which forwards
    /// the control's call to the one handler it holds.
    /// </summary>
    [ComVisible(false)]
    internal sealed class __branorenIPAddress_EventProvider : __branorenIPAddress_Event, IDisposable
    {
        UCOMIConnectionPointContainer m_ConnectionPointContainer;
        ArrayList m_aEventSinkHelpers;
        UCOMIConnectionPoint m_ConnectionPoint;

        public __branorenIPAddress_EventProvider(object container)
        {
            // Nothing is advised until the first handler is added.
            m_ConnectionPointContainer = (UCOMIConnectionPointContainer)container;
        }

        private void Init()
        {
            UCOMIConnectionPoint connectionPoint = null;
            Guid eventsGuid = typeof(__branorenIPAddress).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Advises a new sink helper and keeps it, with its cookie, once Advise has returned.
        /// </summary>
        private void AddSinkHelper(Action<__branorenIPAddress_SinkHelper> setDelegate)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                __branorenIPAddress_SinkHelper sinkHelper = new __branorenIPAddress_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                setDelegate(sinkHelper);
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unadvises the first helper holding the handler; the last one gone releases the
        /// connection point, and the next add looks it up again.
        /// </summary>
        private void RemoveSinkHelper(Func<__branorenIPAddress_SinkHelper, Delegate> getDelegate, Delegate value)
        {
            lock (this)
            {
                int count = m_aEventSinkHelpers?.Count ?? 0;
                for (int index = 0; index < count; index++)
                {
                    __branorenIPAddress_SinkHelper sinkHelper = (__branorenIPAddress_SinkHelper)m_aEventSinkHelpers[index];
                    Delegate current = getDelegate(sinkHelper);
                    if (current != null && current.Equals(value))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (count <= 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        public event __branorenIPAddress_ChangeEventHandler Change
        {
            add { AddSinkHelper(h => h.m_ChangeDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_ChangeDelegate, value); }
        }

        public event __branorenIPAddress_FieldLostFocusEventHandler FieldLostFocus
        {
            add { AddSinkHelper(h => h.m_FieldLostFocusDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_FieldLostFocusDelegate, value); }
        }

        public event __branorenIPAddress_FieldGotFocusEventHandler FieldGotFocus
        {
            add { AddSinkHelper(h => h.m_FieldGotFocusDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_FieldGotFocusDelegate, value); }
        }

        public event __branorenIPAddress_ClickEventHandler Click
        {
            add { AddSinkHelper(h => h.m_ClickDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_ClickDelegate, value); }
        }

        public event __branorenIPAddress_DblClickEventHandler DblClick
        {
            add { AddSinkHelper(h => h.m_DblClickDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_DblClickDelegate, value); }
        }

        public event __branorenIPAddress_MouseDownEventHandler MouseDown
        {
            add { AddSinkHelper(h => h.m_MouseDownDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_MouseDownDelegate, value); }
        }

        public event __branorenIPAddress_MouseMoveEventHandler MouseMove
        {
            add { AddSinkHelper(h => h.m_MouseMoveDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_MouseMoveDelegate, value); }
        }

        public event __branorenIPAddress_MouseUpEventHandler MouseUp
        {
            add { AddSinkHelper(h => h.m_MouseUpDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_MouseUpDelegate, value); }
        }

        public event __branorenIPAddress_KeyDownEventHandler KeyDown
        {
            add { AddSinkHelper(h => h.m_KeyDownDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_KeyDownDelegate, value); }
        }

        public event __branorenIPAddress_KeyPressEventHandler KeyPress
        {
            add { AddSinkHelper(h => h.m_KeyPressDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_KeyPressDelegate, value); }
        }

        public event __branorenIPAddress_KeyUpEventHandler KeyUp
        {
            add { AddSinkHelper(h => h.m_KeyUpDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_KeyUpDelegate, value); }
        }

        public event __branorenIPAddress_OLEDragOverEventHandler OLEDragOver
        {
            add { AddSinkHelper(h => h.m_OLEDragOverDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLEDragOverDelegate, value); }
        }

        public event __branorenIPAddress_OLEGiveFeedbackEventHandler OLEGiveFeedback
        {
            add { AddSinkHelper(h => h.m_OLEGiveFeedbackDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLEGiveFeedbackDelegate, value); }
        }

        public event __branorenIPAddress_OLESetDataEventHandler OLESetData
        {
            add { AddSinkHelper(h => h.m_OLESetDataDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLESetDataDelegate, value); }
        }

        public event __branorenIPAddress_OLEStartDragEventHandler OLEStartDrag
        {
            add { AddSinkHelper(h => h.m_OLEStartDragDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLEStartDragDelegate, value); }
        }

        public event __branorenIPAddress_OLEDragDropEventHandler OLEDragDrop
        {
            add { AddSinkHelper(h => h.m_OLEDragDropDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLEDragDropDelegate, value); }
        }

        public event __branorenIPAddress_OLECompleteDragEventHandler OLECompleteDrag
        {
            add { AddSinkHelper(h => h.m_OLECompleteDragDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLECompleteDragDelegate, value); }
        }

        public void Dispose()
        {
            Finalize();
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Called by Dispose. Unadvises every sink helper still connected and releases the
        /// connection point, under the same lock; nothing is thrown out of it.
        /// </summary>
        public void Finalize()
        {
            lock (this)
            {
                try
                {
                    if (m_ConnectionPoint != null)
                    {
                        foreach (__branorenIPAddress_SinkHelper sinkHelper in m_aEventSinkHelpers)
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
    }
}
