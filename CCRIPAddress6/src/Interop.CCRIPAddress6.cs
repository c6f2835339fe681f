/*
 * Receives the control's events through the __ccrpIPAddress interface and passes each one to a
 * matching delegate field. Every interface method checks its own field. When the field is set, it
 * calls the delegate with the same arguments; when the field is null, the event is dropped. The
 * fields are public and start out null, so whoever creates the helper inside this assembly assigns
 * the handlers it wants and may keep a value in m_dwCookie. Because the arguments are passed by
 * ref, a handler's changes reach whoever raised the event.
 */
namespace CCRIPAddress6
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// With ClassInterfaceType.None no class interface is generated for COM, so callers reach this
    /// object only through the interfaces it implements, here __ccrpIPAddress.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __ccrpIPAddress_SinkHelper : __ccrpIPAddress {
        
        /// <summary>
        /// Each delegate field serves exactly one event. Assigning a new delegate replaces the
        /// previous one, and combining delegates before assignment lets several handlers run in one
        /// call.
        /// </summary>
        public __ccrpIPAddress_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        
        public __ccrpIPAddress_OLEDragDropEventHandler m_OLEDragDropDelegate;
        
        public __ccrpIPAddress_OLEStartDragEventHandler m_OLEStartDragDelegate;
        
        public __ccrpIPAddress_OLESetDataEventHandler m_OLESetDataDelegate;
        
        public __ccrpIPAddress_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        
        public __ccrpIPAddress_OLEDragOverEventHandler m_OLEDragOverDelegate;
        
        public __ccrpIPAddress_KeyUpEventHandler m_KeyUpDelegate;
        
        public __ccrpIPAddress_KeyPressEventHandler m_KeyPressDelegate;
        
        public __ccrpIPAddress_KeyDownEventHandler m_KeyDownDelegate;
        
        public __ccrpIPAddress_MouseUpEventHandler m_MouseUpDelegate;
        
        public __ccrpIPAddress_MouseMoveEventHandler m_MouseMoveDelegate;
        
        public __ccrpIPAddress_MouseDownEventHandler m_MouseDownDelegate;
        
        public __ccrpIPAddress_DblClickEventHandler m_DblClickDelegate;
        
        public __ccrpIPAddress_ClickEventHandler m_ClickDelegate;
        
        public __ccrpIPAddress_FieldGotFocusEventHandler m_FieldGotFocusDelegate;
        
        public __ccrpIPAddress_FieldLostFocusEventHandler m_FieldLostFocusDelegate;
        
        public __ccrpIPAddress_ChangeEventHandler m_ChangeDelegate;
        
        /// <summary>
        /// Plain integer that the constructor sets to zero and that no method here reads. It is
        /// public so the code that hooks this helper up can store a value in it.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Passing effect by ref lets the handler change it, and the caller sees the new value.
        /// With no handler, effect comes back unchanged.
        /// </summary>
        public void OLECompleteDrag(ref int effect) {
            if ((this.m_OLECompleteDragDelegate != null)) {
                this.m_OLECompleteDragDelegate(ref effect);
            }
        }
        
        public void OLEDragDrop(ref VBRUN.DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y) {
            if ((this.m_OLEDragDropDelegate != null)) {
                this.m_OLEDragDropDelegate(ref data, ref effect, ref button, ref shift, ref x, ref y);
            }
        }
        
        public void OLEStartDrag(ref VBRUN.DataObject data, ref int allowedEffects) {
            if ((this.m_OLEStartDragDelegate != null)) {
                this.m_OLEStartDragDelegate(ref data, ref allowedEffects);
            }
        }
        
        public void OLESetData(ref VBRUN.DataObject data, ref short dataFormat) {
            if ((this.m_OLESetDataDelegate != null)) {
                this.m_OLESetDataDelegate(ref data, ref dataFormat);
            }
        }
        
        public void OLEGiveFeedback(ref int effect, ref bool defaultCursors) {
            if ((this.m_OLEGiveFeedbackDelegate != null)) {
                this.m_OLEGiveFeedbackDelegate(ref effect, ref defaultCursors);
            }
        }
        
        /// <summary>
        /// Forwards all seven arguments in the order the interface declares them, so the delegate
        /// type must keep that same order.
        /// </summary>
        public void OLEDragOver(ref VBRUN.DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state) {
            if ((this.m_OLEDragOverDelegate != null)) {
                this.m_OLEDragOverDelegate(ref data, ref effect, ref button, ref shift, ref x, ref y, ref state);
            }
        }
        
        public void KeyUp(ref short keyCode, ref short shift) {
            if ((this.m_KeyUpDelegate != null)) {
                this.m_KeyUpDelegate(ref keyCode, ref shift);
            }
        }
        
        /// <summary>
        /// A handler may overwrite keyAscii through the ref, and the changed code is what the
        /// caller gets back after the call.
        /// </summary>
        public void KeyPress(ref short keyAscii) {
            if ((this.m_KeyPressDelegate != null)) {
                this.m_KeyPressDelegate(ref keyAscii);
            }
        }
        
        public void KeyDown(ref short keyCode, ref short shift) {
            if ((this.m_KeyDownDelegate != null)) {
                this.m_KeyDownDelegate(ref keyCode, ref shift);
            }
        }
        
        public void MouseUp(ref short button, ref short shift, ref float x, ref float y) {
            if ((this.m_MouseUpDelegate != null)) {
                this.m_MouseUpDelegate(ref button, ref shift, ref x, ref y);
            }
        }
        
        public void MouseMove(ref short button, ref short shift, ref float x, ref float y) {
            if ((this.m_MouseMoveDelegate != null)) {
                this.m_MouseMoveDelegate(ref button, ref shift, ref x, ref y);
            }
        }
        
        public void MouseDown(ref short button, ref short shift, ref float x, ref float y) {
            if ((this.m_MouseDownDelegate != null)) {
                this.m_MouseDownDelegate(ref button, ref shift, ref x, ref y);
            }
        }
        
        /// <summary>
        /// DblClick and Click carry no arguments, so their only effect is to run the handler if one
        /// is set.
        /// </summary>
        public void DblClick() {
            if ((this.m_DblClickDelegate != null)) {
                this.m_DblClickDelegate();
            }
        }
        
        public void Click() {
            if ((this.m_ClickDelegate != null)) {
                this.m_ClickDelegate();
            }
        }
        
        public void FieldGotFocus(ref Field field) {
            if ((this.m_FieldGotFocusDelegate != null)) {
                this.m_FieldGotFocusDelegate(ref field);
            }
        }
        
        /// <summary>
        /// cancel is passed by ref, so a handler can set it and the caller reads the changed value
        /// once the call returns; with no handler it keeps the caller's value.
        /// </summary>
        public void FieldLostFocus(ref Field field, ref int cancel) {
            if ((this.m_FieldLostFocusDelegate != null)) {
                this.m_FieldLostFocusDelegate(ref field, ref cancel);
            }
        }
        
        public void Change(ref Field field) {
            if ((this.m_ChangeDelegate != null)) {
                this.m_ChangeDelegate(ref field);
            }
        }
        
        /// <summary>
        /// Internal, so only code in this assembly can create a sink. Every delegate starts null,
        /// so each event method does nothing until its field is assigned.
        /// </summary>
        internal __ccrpIPAddress_SinkHelper() {
            m_dwCookie = 0;
            m_OLECompleteDragDelegate = null;
            m_OLEDragDropDelegate = null;
            m_OLEStartDragDelegate = null;
            m_OLESetDataDelegate = null;
            m_OLEGiveFeedbackDelegate = null;
            m_OLEDragOverDelegate = null;
            m_KeyUpDelegate = null;
            m_KeyPressDelegate = null;
            m_KeyDownDelegate = null;
            m_MouseUpDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
            m_DblClickDelegate = null;
            m_ClickDelegate = null;
            m_FieldGotFocusDelegate = null;
            m_FieldLostFocusDelegate = null;
            m_ChangeDelegate = null;
        }
    }
}
