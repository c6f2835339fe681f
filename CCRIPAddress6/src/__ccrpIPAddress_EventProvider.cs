/*
 * Exposes the control's COM connection-point events as ordinary .NET events. Each handler added
 * gets its own sink helper, which is advised on a connection point that is looked up lazily
 * through the control's container; its cookie is recorded. Each removal finds the first helper
 * holding that handler for that event and unadvises it. When the last helper goes, the connection
 * point is released and the next add looks it up again. The helper list and the connection point
 * are shared state, always changed under lock(this), and Dispose unadvises whatever remains
 * without letting an exception out.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;

namespace CCRIPAddress6
{
    /// <summary>
    /// The control's events as managed events, one per method of __ccrpIPAddress.
    /// ComEventInterface tells the runtime that __ccrpIPAddress_EventProvider serves them
    /// through the __ccrpIPAddress connection point.
    /// </summary>
    [ComEventInterface(typeof(__ccrpIPAddress), typeof(__ccrpIPAddress_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __ccrpIPAddress_Event
    {
        event __ccrpIPAddress_ChangeEventHandler Change;
        event __ccrpIPAddress_FieldLostFocusEventHandler FieldLostFocus;
        event __ccrpIPAddress_FieldGotFocusEventHandler FieldGotFocus;
        event __ccrpIPAddress_ClickEventHandler Click;
        event __ccrpIPAddress_DblClickEventHandler DblClick;
        event __ccrpIPAddress_MouseDownEventHandler MouseDown;
        event __ccrpIPAddress_MouseMoveEventHandler MouseMove;
        event __ccrpIPAddress_MouseUpEventHandler MouseUp;
        event __ccrpIPAddress_KeyDownEventHandler KeyDown;
        event __ccrpIPAddress_KeyPressEventHandler KeyPress;
        event __ccrpIPAddress_KeyUpEventHandler KeyUp;
        event __ccrpIPAddress_OLEDragOverEventHandler OLEDragOver;
        event __ccrpIPAddress_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event __ccrpIPAddress_OLESetDataEventHandler OLESetData;
        event __ccrpIPAddress_OLEStartDragEventHandler OLEStartDrag;
        event __ccrpIPAddress_OLEDragDropEventHandler OLEDragDrop;
        event __ccrpIPAddress_OLECompleteDragEventHandler OLECompleteDrag;
    }

    /// <summary>
    /// Serves __ccrpIPAddress_Event: each subscription gets its own
    /// __ccrpIPAddress_SinkHelper, advised on the control's connection point, which forwards
    /// the control's call to the one handler it holds.
    /// </summary>
    [ComVisible(false)]
    internal sealed class __ccrpIPAddress_EventProvider : __ccrpIPAddress_Event, IDisposable
    {
        /// <summary>
        /// Set once from the constructor argument; it is used only by Init to find the connection
        /// point.
        /// </summary>
        UCOMIConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Every advised helper, in the order it was added. It is null before the first add and
        /// again after the last remove.
        /// </summary>
        ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means nothing is connected, which is how AddSinkHelper decides to call Init.
        /// </summary>
        UCOMIConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// The cast throws InvalidCastException when the object is not a connection point
        /// container.
        /// </summary>
        public __ccrpIPAddress_EventProvider(object container)
        {
            // Nothing is advised until the first handler is added.
            m_ConnectionPointContainer = (UCOMIConnectionPointContainer)container;
        }

        private void Init()
        {
            UCOMIConnectionPoint connectionPoint = null;
            // The connection point is found by the GUID of __ccrpIPAddress, so that interface's
            // Guid attribute must match the control's event interface.
            Guid eventsGuid = typeof(__ccrpIPAddress).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            // Init runs only while m_ConnectionPoint is null, and the list is then null too, so no
            // advised helper is lost here.
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Advises a new sink helper and keeps it, with its cookie, once Advise has returned.
        /// </summary>
        private void AddSinkHelper(Action<__ccrpIPAddress_SinkHelper> setDelegate)
        {
            // The add, remove and Finalize paths take the same lock. That way two first adds
            // cannot both run Init, and the list never changes during a loop.
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                __ccrpIPAddress_SinkHelper sinkHelper = new __ccrpIPAddress_SinkHelper();
                int cookie = 0;
                // If Advise throws, the helper is neither given the handler nor listed, so there
                // is nothing to undo; the connection point found by Init is kept for the next add.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // Unadvise in RemoveSinkHelper and Finalize needs this cookie.
                sinkHelper.m_dwCookie = cookie;
                // A helper carries only this one handler. Adding the same handler twice makes two
                // helpers and two advises, so it is called twice per event.
                setDelegate(sinkHelper);
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unadvises the first helper holding the handler; the last one gone releases the
        /// connection point, and the next add looks it up again.
        /// </summary>
        private void RemoveSinkHelper(Func<__ccrpIPAddress_SinkHelper, Delegate> getDelegate, Delegate value)
        {
            lock (this)
            {
                // The count is taken before removal. A null list, either never added to or
                // emptied, gives 0, so removing an unknown handler does nothing.
                int count = m_aEventSinkHelpers?.Count ?? 0;
                for (int index = 0; index < count; index++)
                {
                    __ccrpIPAddress_SinkHelper sinkHelper = (__ccrpIPAddress_SinkHelper)m_aEventSinkHelpers[index];
                    // Only this event's field is read; helpers made for other events hold null
                    // there and are passed over.
                    Delegate current = getDelegate(sinkHelper);
                    // Delegate equality compares type, target and method, so a new delegate made
                    // from the same method on the same object still matches.
                    if (current != null && current.Equals(value))
                    {
                        // The helper leaves the list before Unadvise, so if Unadvise throws it is
                        // already gone from the list.
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // The count is the size before RemoveAt, so 1 means the list is now empty.
                        // For example, with two handlers the first removal sees 2 and keeps the
                        // connection; the second sees 1 and releases it.
                        if (count <= 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            // Clearing both fields lets the next add call Init again and makes
                            // later removes see a count of 0.
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // Only the first match is removed, so a handler added twice needs two
                        // removes.
                        break;
                    }
                }
            }
        }

        public event __ccrpIPAddress_ChangeEventHandler Change
        {
            // Each add and remove pair differs only in which helper field the lambda sets or
            // reads; value is captured for the helper.
            add { AddSinkHelper(h => h.m_ChangeDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_ChangeDelegate, value); }
        }

        public event __ccrpIPAddress_FieldLostFocusEventHandler FieldLostFocus
        {
            add { AddSinkHelper(h => h.m_FieldLostFocusDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_FieldLostFocusDelegate, value); }
        }

        public event __ccrpIPAddress_FieldGotFocusEventHandler FieldGotFocus
        {
            add { AddSinkHelper(h => h.m_FieldGotFocusDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_FieldGotFocusDelegate, value); }
        }

        public event __ccrpIPAddress_ClickEventHandler Click
        {
            add { AddSinkHelper(h => h.m_ClickDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_ClickDelegate, value); }
        }

        public event __ccrpIPAddress_DblClickEventHandler DblClick
        {
            add { AddSinkHelper(h => h.m_DblClickDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_DblClickDelegate, value); }
        }

        public event __ccrpIPAddress_MouseDownEventHandler MouseDown
        {
            add { AddSinkHelper(h => h.m_MouseDownDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_MouseDownDelegate, value); }
        }

        public event __ccrpIPAddress_MouseMoveEventHandler MouseMove
        {
            add { AddSinkHelper(h => h.m_MouseMoveDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_MouseMoveDelegate, value); }
        }

        public event __ccrpIPAddress_MouseUpEventHandler MouseUp
        {
            add { AddSinkHelper(h => h.m_MouseUpDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_MouseUpDelegate, value); }
        }

        public event __ccrpIPAddress_KeyDownEventHandler KeyDown
        {
            add { AddSinkHelper(h => h.m_KeyDownDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_KeyDownDelegate, value); }
        }

        public event __ccrpIPAddress_KeyPressEventHandler KeyPress
        {
            add { AddSinkHelper(h => h.m_KeyPressDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_KeyPressDelegate, value); }
        }

        public event __ccrpIPAddress_KeyUpEventHandler KeyUp
        {
            add { AddSinkHelper(h => h.m_KeyUpDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_KeyUpDelegate, value); }
        }

        public event __ccrpIPAddress_OLEDragOverEventHandler OLEDragOver
        {
            add { AddSinkHelper(h => h.m_OLEDragOverDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLEDragOverDelegate, value); }
        }

        public event __ccrpIPAddress_OLEGiveFeedbackEventHandler OLEGiveFeedback
        {
            add { AddSinkHelper(h => h.m_OLEGiveFeedbackDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLEGiveFeedbackDelegate, value); }
        }

        public event __ccrpIPAddress_OLESetDataEventHandler OLESetData
        {
            add { AddSinkHelper(h => h.m_OLESetDataDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLESetDataDelegate, value); }
        }

        public event __ccrpIPAddress_OLEStartDragEventHandler OLEStartDrag
        {
            add { AddSinkHelper(h => h.m_OLEStartDragDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLEStartDragDelegate, value); }
        }

        public event __ccrpIPAddress_OLEDragDropEventHandler OLEDragDrop
        {
            add { AddSinkHelper(h => h.m_OLEDragDropDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLEDragDropDelegate, value); }
        }

        public event __ccrpIPAddress_OLECompleteDragEventHandler OLECompleteDrag
        {
            add { AddSinkHelper(h => h.m_OLECompleteDragDelegate = value); }
            remove { RemoveSinkHelper(h => h.m_OLECompleteDragDelegate, value); }
        }

        public void Dispose()
        {
            // The unadvising and the release happen in Finalize; GC.SuppressFinalize then drops
            // the object from finalization.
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
                    // A null connection point means nothing was ever added, or the last remove
                    // already released it.
                    if (m_ConnectionPoint != null)
                    {
                        // The list is non-null whenever the connection point is, because Init sets
                        // both and RemoveSinkHelper clears both.
                        foreach (__ccrpIPAddress_SinkHelper sinkHelper in m_aEventSinkHelpers)
                        {
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        }
                        // If any Unadvise throws, the remaining helpers and this release are
                        // skipped and the exception is swallowed below.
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
