/*
 * Relays events from the ccrpIPAddress COM control, which calls these methods through the
 * __ccrpIPAddress interface, to the AxccrpIPAddress wrapper. Each handler that has arguments packs
 * its ref parameters into an event-args object and calls the parent's matching Raise method, with
 * the parent as sender. After that call returns, it copies every field back into the ref
 * parameters, so values changed by subscribers reach the control. Click and DblClick have no
 * arguments, use a fresh System.EventArgs and copy nothing back. All handlers share the one parent
 * reference set by the constructor.
 */
namespace AxCCRIPAddress6
{
    // Multicaster for ccrpIPAddress events
    public class AxccrpIPAddressEventMulticaster : CCRIPAddress6.__ccrpIPAddress
    {
        /// <summary>
        /// Every handler calls through this reference, so it must point at the wrapper before the
        /// control raises any event.
        /// </summary>
        private AxccrpIPAddress parent;

        public AxccrpIPAddressEventMulticaster(AxccrpIPAddress parent)
        {
            // Assigned only here; nothing else in this class changes it.
            this.parent = parent;
        }

        public virtual void OLECompleteDrag(ref int effect)
        {
            __ccrpIPAddress_OLECompleteDragEvent e = new __ccrpIPAddress_OLECompleteDragEvent(effect);
            parent.RaiseOnOLECompleteDrag(parent, e);
            effect = e.effect;
        }

        public virtual void OLEDragDrop(ref VBRUN.DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y)
        {
            // All six values travel in one args object; each copy-back line below returns one of
            // them, including data, so a handler can replace the data object itself.
            __ccrpIPAddress_OLEDragDropEvent e = new __ccrpIPAddress_OLEDragDropEvent(data, effect, button, shift, x, y);
            parent.RaiseOnOLEDragDrop(parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        public virtual void OLEStartDrag(ref VBRUN.DataObject data, ref int allowedEffects)
        {
            // Subscribers may swap the data object or change allowedEffects before the drag
            // starts; both go back to the control through the ref parameters.
            __ccrpIPAddress_OLEStartDragEvent e = new __ccrpIPAddress_OLEStartDragEvent(data, allowedEffects);
            parent.RaiseOnOLEStartDrag(parent, e);
            data = e.data;
            allowedEffects = e.allowedEffects;
        }

        public virtual void OLESetData(ref VBRUN.DataObject data, ref short dataFormat)
        {
            // Lets subscribers supply the data object and format that the control receives back.
            __ccrpIPAddress_OLESetDataEvent e = new __ccrpIPAddress_OLESetDataEvent(data, dataFormat);
            parent.RaiseOnOLESetData(parent, e);
            data = e.data;
            dataFormat = e.dataFormat;
        }

        public virtual void OLEGiveFeedback(ref int effect, ref bool defaultCursors)
        {
            // Both effect and defaultCursors are copied back, so a handler can change either one.
            __ccrpIPAddress_OLEGiveFeedbackEvent e = new __ccrpIPAddress_OLEGiveFeedbackEvent(effect, defaultCursors);
            parent.RaiseOnOLEGiveFeedback(parent, e);
            effect = e.effect;
            defaultCursors = e.defaultCursors;
        }

        public virtual void OLEDragOver(ref VBRUN.DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state)
        {
            __ccrpIPAddress_OLEDragOverEvent e = new __ccrpIPAddress_OLEDragOverEvent(data, effect, button, shift, x, y, state);
            parent.RaiseOnOLEDragOver(parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
            state = e.state;
        }

        public virtual void KeyUp(ref short keyCode, ref short shift)
        {
            // keyCode and shift go back to the control, so a handler can change or clear the key.
            __ccrpIPAddress_KeyUpEvent e = new __ccrpIPAddress_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
            keyCode = e.keyCode;
            shift = e.shift;
        }

        public virtual void KeyPress(ref short keyAscii)
        {
            // Whatever keyAscii a handler leaves in e.keyAscii is written back to the control's
            // ref argument.
            __ccrpIPAddress_KeyPressEvent e = new __ccrpIPAddress_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
            keyAscii = e.keyAscii;
        }

        public virtual void KeyDown(ref short keyCode, ref short shift)
        {
            __ccrpIPAddress_KeyDownEvent e = new __ccrpIPAddress_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
            keyCode = e.keyCode;
            shift = e.shift;
        }

        public virtual void MouseUp(ref short button, ref short shift, ref float x, ref float y)
        {
            // The three mouse handlers share one pattern: button, shift and coordinates go in and
            // all four come back.
            __ccrpIPAddress_MouseUpEvent e = new __ccrpIPAddress_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        public virtual void MouseMove(ref short button, ref short shift, ref float x, ref float y)
        {
            __ccrpIPAddress_MouseMoveEvent e = new __ccrpIPAddress_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        public virtual void MouseDown(ref short button, ref short shift, ref float x, ref float y)
        {
            __ccrpIPAddress_MouseDownEvent e = new __ccrpIPAddress_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        public virtual void DblClick()
        {
            // A new empty EventArgs is created on each call; there is nothing to return.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnDblClick(parent, e);
        }

        public virtual void Click()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }

        public virtual void FieldGotFocus(ref CCRIPAddress6.Field field)
        {
            // Handlers may reassign e.field, and that value replaces the control's field argument.
            __ccrpIPAddress_FieldGotFocusEvent e = new __ccrpIPAddress_FieldGotFocusEvent(field);
            parent.RaiseOnFieldGotFocus(parent, e);
            field = e.field;
        }

        public virtual void FieldLostFocus(ref CCRIPAddress6.Field field, ref int value)
        {
            // Carries the field and its value; both are returned, so a handler can change the
            // value reported for the field leaving focus.
            __ccrpIPAddress_FieldLostFocusEvent e = new __ccrpIPAddress_FieldLostFocusEvent(field, value);
            parent.RaiseOnFieldLostFocus(parent, e);
            field = e.field;
            value = e.value;
        }

        public virtual void Change(ref CCRIPAddress6.Field field)
        {
            // Only the changed field travels; it is copied back the same way as in FieldGotFocus.
            __ccrpIPAddress_ChangeEvent e = new __ccrpIPAddress_ChangeEvent(field);
            parent.RaiseOnChange(parent, e);
            field = e.field;
        }
    }
}
