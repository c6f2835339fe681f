/*
 * Hosts an ActiveX IP-address entry control, identified by a fixed class id, inside Windows Forms
 * by deriving from AxHost. The constructor hands the class id to AxHost, which creates the control
 * and calls AttachInterfaces to cache a typed interface in ocx, and then CreateSink to connect an
 * event sink. Every property and method forwards to ocx and throws InvalidActiveXStateException
 * while it is null, except Enabled and Font, which fall back to the inherited values. Events are
 * stored in private delegate fields, changed only through synchronized add and remove accessors,
 * and fired by internal Raise methods. The classes at the end only carry the argument values of
 * those events.
 */
using System;
using System.Runtime.CompilerServices;

namespace AxCCRIPAddress6
{
    /// <summary>
    /// DefaultEvent makes Change the event the designer wires up on double-click, and
    /// ClsidAttribute carries the same class id that the constructor passes to AxHost.
    /// </summary>
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.ComponentModel.DefaultEvent("Change")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{2410fd37-2f9d-11d3-b974-00c0dfe045f2}")]
    public class AxccrpIPAddress : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Typed interface to the hosted control, assigned only in AttachInterfaces. It stays null
        /// until the control exists, or for good if the cast there throws, and each member of this
        /// class tests it before use.
        /// </summary>
        private CCRIPAddress6._ccrpIPAddress ocx;
        /// <summary>
        /// Sink created in CreateSink with a reference back to this wrapper; the field keeps it
        /// alive as long as the connection it was advised on.
        /// </summary>
        private AxccrpIPAddressEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection returned when the sink is advised; DetachSink disconnects through it, and it
        /// remains null if CreateSink failed before assigning it.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Backing delegate for OLECompleteDrag; it and the other on...Event fields are changed
        /// only inside the synchronized accessors and invoked only by their Raise method.
        /// </summary>
        private __ccrpIPAddress_OLECompleteDragEventHandler
            onOLECompleteDragEvent; // __ccrpIPAddress_OLECompleteDragEventHandler
        private __ccrpIPAddress_OLEDragDropEventHandler onOLEDragDropEvent; // __ccrpIPAddress_OLEDragDropEventHandler
        private __ccrpIPAddress_OLEStartDragEventHandler onOLEStartDragEvent; // __ccrpIPAddress_OLEStartDragEventHandler
        private __ccrpIPAddress_OLESetDataEventHandler onOLESetDataEvent; // __ccrpIPAddress_OLESetDataEventHandler
        private __ccrpIPAddress_OLEGiveFeedbackEventHandler onOLEGiveFeedbackEvent;
        // __ccrpIPAddress_OLEGiveFeedbackEventHandler
        private __ccrpIPAddress_OLEDragOverEventHandler onOLEDragOverEvent; // __ccrpIPAddress_OLEDragOverEventHandler
        private __ccrpIPAddress_KeyUpEventHandler onKeyUpEventEvent; // __ccrpIPAddress_KeyUpEventHandler
        private __ccrpIPAddress_KeyPressEventHandler onKeyPressEventEvent; // __ccrpIPAddress_KeyPressEventHandler
        private __ccrpIPAddress_KeyDownEventHandler onKeyDownEventEvent; // __ccrpIPAddress_KeyDownEventHandler
        private __ccrpIPAddress_MouseUpEventHandler onMouseUpEventEvent; // __ccrpIPAddress_MouseUpEventHandler
        private __ccrpIPAddress_MouseMoveEventHandler onMouseMoveEventEvent; // __ccrpIPAddress_MouseMoveEventHandler
        private __ccrpIPAddress_MouseDownEventHandler onMouseDownEventEvent; // __ccrpIPAddress_MouseDownEventHandler
        /// <summary>
        /// DblClick and ClickEvent carry no data of their own, so their fields use plain
        /// EventHandler instead of a control-specific delegate type.
        /// </summary>
        private EventHandler onDblClickEvent;
        private EventHandler onClickEventEvent;
        private __ccrpIPAddress_FieldGotFocusEventHandler onFieldGotFocusEvent; // __ccrpIPAddress_FieldGotFocusEventHandler
        private __ccrpIPAddress_FieldLostFocusEventHandler onFieldLostFocusEvent; // __ccrpIPAddress_FieldLostFocusEventHandler
        private __ccrpIPAddress_ChangeEventHandler onChangeEvent; // __ccrpIPAddress_ChangeEventHandler

        /// <summary>
        /// The string must match the ClsidAttribute value. Registering About as the about-box
        /// delegate routes the designer's about command to the control, which throws if the control
        /// is not attached yet.
        /// </summary>
        public AxccrpIPAddress() : base("2410fd37-2f9d-11d3-b974-00c0dfe045f2")
        {
            SetAboutBoxDelegate(new AboutBoxDelegate(About));
        }

        /// <summary>
        /// Both accessors throw InvalidActiveXStateException with the property name and access kind
        /// when ocx is null, rather than a NullReferenceException; otherwise the value passes
        /// through unchanged. The other plain properties follow the same pattern.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(-520)]
        public virtual CCRIPAddress6.ipaAppearanceConstants Appearance
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Appearance", ActiveXInvokeKind.PropertyGet);
                }

                return ocx.Appearance;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Appearance", ActiveXInvokeKind.PropertySet);
                }

                ocx.Appearance = (value);
            }
        }

        /// <summary>
        /// Read-only: there is no setter, so only the control itself changes this value.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027080)]
        public virtual bool Blank
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Blank", ActiveXInvokeKind.PropertyGet);
                }

                return ocx.Blank;
            }
        }

        /// <summary>
        /// Same guarded pass-through as Appearance, with the value typed as the control's own
        /// border-style enum.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(-504)]
        public virtual CCRIPAddress6.ipaBorderStyleConstants BorderStyle
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertyGet);
                }

                return ocx.BorderStyle;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertySet);
                }

                ocx.BorderStyle = (value);
            }
        }

        /// <summary>
        /// Read-only double returned exactly as the control reports it, with no conversion.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027079)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double ComCtlVer
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("ComCtlVer", ActiveXInvokeKind.PropertyGet);
                }

                return ocx.ComCtlVer;
            }
        }

        /// <summary>
        /// Overrides the inherited Control property so the host and designer see the control's
        /// state; unlike the guarded properties it never throws.
        /// </summary>
        [System.ComponentModel.Browsable(true)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(-514)]
        public override System.Boolean Enabled
        {
            get
            {
                // Reads the control only when it is attached and AxHost reports its properties
                // valid. Otherwise the inherited value answers; for example, setting Enabled to
                // false before the control exists and then reading it returns false from base.
                if (ocx != null && PropsValid())
                {
                    return ocx.Enabled;
                }
                else
                {
                    return base.Enabled;
                }
            }
            set
            {
                // Writing base first keeps the value even while ocx is null, so it can still be
                // read back through the fallback in the getter.
                base.Enabled = value;
                if (ocx != null)
                {
                    ocx.Enabled = value;
                }
            }
        }

        /// <summary>
        /// Converts between a managed Font and the control's OLE font using AxHost helpers, with
        /// the same base fallback and never-throwing behaviour as Enabled.
        /// </summary>
        [System.ComponentModel.Browsable(true)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(-512)]
        [System.Runtime.InteropServices.ComAliasName("stdole.StdFont")]
        public override System.Drawing.Font Font
        {
            get
            {
                if (ocx != null && PropsValid())
                {
                    return GetFontFromIFont(ocx.Font);
                }
                else
                {
                    return base.Font;
                }
            }
            set
            {
                base.Font = value;
                if (ocx != null)
                {
                    // The helper's result is cast to StdFont, so a result of another COM type
                    // would raise InvalidCastException here after base.Font has already changed.
                    ocx.Font = (stdole.StdFont)GetIFontFromFont(value);
                }
            }
        }

        /// <summary>
        /// Hidden from the property grid; returns the window handle the control reports, as a
        /// 32-bit integer.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(-515)]
        [System.Runtime.InteropServices.ComAliasName("System.Int32")]
        public virtual System.Int32 hWnd
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("hWnd", ActiveXInvokeKind.PropertyGet);
                }

                return ocx.hWnd;
            }
        }

        /// <summary>
        /// Converts the control's OLE picture to a managed Image and back through AxHost helpers;
        /// unlike Font there is no fallback, so both directions throw while ocx is null.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027076)]
        [System.Runtime.InteropServices.ComAliasName("stdole.StdPicture")]
        public virtual System.Drawing.Image MouseIcon
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("MouseIcon", ActiveXInvokeKind.PropertyGet);
                }

                return GetPictureFromIPicture(ocx.MouseIcon);
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("MouseIcon", ActiveXInvokeKind.PropertySet);
                }

                ocx.MouseIcon = (stdole.StdPicture)GetIPictureFromPicture(value);
            }
        }

        /// <summary>
        /// Passes the control's pointer enum through unchanged in both directions.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027075)]
        public virtual VBRUN.MousePointerConstants MousePointer
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("MousePointer", ActiveXInvokeKind.PropertyGet);
                }

                return ocx.MousePointer;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("MousePointer", ActiveXInvokeKind.PropertySet);
                }

                ocx.MousePointer = (value);
            }
        }

        /// <summary>
        /// Guarded pass-through of the drop-mode enum; it only stores the setting on the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027074)]
        public virtual CCRIPAddress6.ipaDropModeConstants OLEDropMode
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("OLEDropMode", ActiveXInvokeKind.PropertyGet);
                }

                return ocx.OLEDropMode;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("OLEDropMode", ActiveXInvokeKind.PropertySet);
                }

                ocx.OLEDropMode = (value);
            }
        }


        /// <summary>
        /// Synchronized locks this wrapper instance for each add or remove, so concurrent
        /// subscriptions cannot lose an update to the delegate field.
        /// </summary>
        public event __ccrpIPAddress_OLECompleteDragEventHandler OLECompleteDrag
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLECompleteDragEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLECompleteDragEvent -= value; }
        }

        public event __ccrpIPAddress_OLEDragDropEventHandler OLEDragDrop
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLEDragDropEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLEDragDropEvent -= value; }
        }

        public event __ccrpIPAddress_OLEStartDragEventHandler OLEStartDrag
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLEStartDragEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLEStartDragEvent -= value; }
        }

        public event __ccrpIPAddress_OLESetDataEventHandler OLESetData
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLESetDataEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLESetDataEvent -= value; }
        }

        public event __ccrpIPAddress_OLEGiveFeedbackEventHandler OLEGiveFeedback
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLEGiveFeedbackEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLEGiveFeedbackEvent -= value; }
        }

        public event __ccrpIPAddress_OLEDragOverEventHandler OLEDragOver
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLEDragOverEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLEDragOverEvent -= value; }
        }

        /// <summary>
        /// Handlers added here go to onKeyUpEventEvent, not to the inherited Control.KeyUp, so they
        /// run only when RaiseOnKeyUpEvent is called; the same holds for the other key and mouse
        /// events below.
        /// </summary>
        public event __ccrpIPAddress_KeyUpEventHandler KeyUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onKeyUpEventEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onKeyUpEventEvent -= value; }
        }

        public event __ccrpIPAddress_KeyPressEventHandler KeyPressEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onKeyPressEventEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onKeyPressEventEvent -= value; }
        }

        public event __ccrpIPAddress_KeyDownEventHandler KeyDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onKeyDownEventEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onKeyDownEventEvent -= value; }
        }

        public event __ccrpIPAddress_MouseUpEventHandler MouseUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onMouseUpEventEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onMouseUpEventEvent -= value; }
        }

        public event __ccrpIPAddress_MouseMoveEventHandler MouseMoveEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onMouseMoveEventEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onMouseMoveEventEvent -= value; }
        }

        public event __ccrpIPAddress_MouseDownEventHandler MouseDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onMouseDownEventEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onMouseDownEventEvent -= value; }
        }

        /// <summary>
        /// Fires through RaiseOnDblClick with plain EventArgs.
        /// </summary>
        public event EventHandler DblClick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onDblClickEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onDblClickEvent -= value; }
        }

        /// <summary>
        /// Distinct from the inherited Control.Click; handlers here are reached only through
        /// RaiseOnClickEvent.
        /// </summary>
        public event EventHandler ClickEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onClickEventEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onClickEventEvent -= value; }
        }

        public event __ccrpIPAddress_FieldGotFocusEventHandler FieldGotFocus
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onFieldGotFocusEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onFieldGotFocusEvent -= value; }
        }

        public event __ccrpIPAddress_FieldLostFocusEventHandler FieldLostFocus
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onFieldLostFocusEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onFieldLostFocusEvent -= value; }
        }

        /// <summary>
        /// The designer's default event, as declared on the class.
        /// </summary>
        public event __ccrpIPAddress_ChangeEventHandler Change
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onChangeEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onChangeEvent -= value; }
        }

        /// <summary>
        /// Exposes the control's Value as a method, so the guard reports MethodInvoke even though a
        /// property is read underneath.
        /// </summary>
        public virtual int get_Value()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_Value", ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.Value;
        }

        /// <summary>
        /// Returns the control's own Text, which is separate from the Text property inherited from
        /// Control.
        /// </summary>
        public virtual string Ctlget_Text()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Ctlget_Text", ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.Text;
        }

        /// <summary>
        /// Guarded pass-through; the control decides which field is blank and takes focus.
        /// </summary>
        public virtual void SetFocusToFirstBlankField()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("SetFocusToFirstBlankField", ActiveXInvokeKind.MethodInvoke);
            }

            ocx.SetFocusToFirstBlankField();
        }

        /// <summary>
        /// Returns the control's Field object as is; no wrapping or copying happens here.
        /// </summary>
        public virtual CCRIPAddress6.Field get_SelectedItem()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_SelectedItem", ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.SelectedItem;
        }

        /// <summary>
        /// Calls the control's Refresh, which is separate from the inherited Control.Refresh.
        /// </summary>
        public virtual void CtlRefresh()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("CtlRefresh", ActiveXInvokeKind.MethodInvoke);
            }

            ocx.Refresh();
        }

        /// <summary>
        /// Both arguments go by reference, so anything the control writes into them lands in the
        /// caller's variables after the call.
        /// </summary>
        public virtual bool Ping([System.Runtime.InteropServices.Optional] ref string address,
            [System.Runtime.InteropServices.Optional] ref int timeOut)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Ping", ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.Ping(ref address, ref timeOut);
        }

        public virtual void OLEDrag()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("OLEDrag", ActiveXInvokeKind.MethodInvoke);
            }

            ocx.OLEDrag();
        }

        /// <summary>
        /// Returns whatever string the control produces, unchanged.
        /// </summary>
        public virtual string GetCurrentIP()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("GetCurrentIP", ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetCurrentIP();
        }

        /// <summary>
        /// The index goes by reference, so the control may write back into the caller's variable.
        /// </summary>
        public virtual CCRIPAddress6.Field Fields(ref int index)
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Fields", ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.Fields(ref index);
        }

        /// <summary>
        /// Converts the control's OLE color to System.Drawing.Color; there is only this getter.
        /// </summary>
        public virtual System.Drawing.Color Ctlget_ForeColor()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Ctlget_ForeColor", ActiveXInvokeKind.MethodInvoke);
            }

            return GetColorFromOleColor(ocx.ForeColor);
        }

        /// <summary>
        /// Returns the control's current field number unchanged.
        /// </summary>
        public virtual System.Int32 get_CurrentField()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("get_CurrentField", ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.CurrentField;
        }

        /// <summary>
        /// Returns the control's ContextMenu value as a Boolean; it has nothing to do with the
        /// inherited ContextMenu property.
        /// </summary>
        public virtual System.Boolean Ctlget_ContextMenu()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Ctlget_ContextMenu", ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.ContextMenu;
        }

        /// <summary>
        /// Guarded pass-through to the control's Clear.
        /// </summary>
        public virtual void Clear()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("Clear", ActiveXInvokeKind.MethodInvoke);
            }

            ocx.Clear();
        }

        /// <summary>
        /// Also the target of the about-box delegate set in the constructor.
        /// </summary>
        public virtual void About()
        {
            if (ocx == null)
            {
                throw new InvalidActiveXStateException("About", ActiveXInvokeKind.MethodInvoke);
            }

            ocx.About();
        }

        /// <summary>
        /// AxHost calls this once the control exists. The multicaster gets this wrapper so it can
        /// reach the Raise methods, and ConnectionPointCookie advises it on the control's
        /// connection point for the __ccrpIPAddress source interface.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                eventMulticaster = new AxccrpIPAddressEventMulticaster(this);
                // If this throws, the exception is swallowed: the control still works through ocx,
                // but no events reach the wrapper and cookie stays null.
                cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(ocx, eventMulticaster,
                    typeof(CCRIPAddress6.__ccrpIPAddress));
            }
            catch (Exception ignored)
            {
            }
        }

        /// <summary>
        /// Any exception from Disconnect is swallowed, including the NullReferenceException raised
        /// when CreateSink never assigned cookie.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                cookie.Disconnect();
            }
            catch (Exception ignored)
            {
            }
        }

        /// <summary>
        /// GetOcx returns the hosted object, and the cast exposes its typed interface. A failure is
        /// swallowed and leaves ocx null, so guarded members throw InvalidActiveXStateException
        /// while Enabled and Font answer from base.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                ocx = (CCRIPAddress6._ccrpIPAddress)GetOcx();
            }
            catch (Exception ignored)
            {
            }
        }

        /// <summary>
        /// No member of this class calls the Raise methods; being internal, they can be called only
        /// from code in this assembly. Each does nothing when there is no subscriber, and otherwise
        /// passes sender and arguments unchanged to every handler in subscription order.
        /// </summary>
        internal void RaiseOnOLECompleteDrag(object sender, __ccrpIPAddress_OLECompleteDragEvent e)
        {
            if (onOLECompleteDragEvent != null)
                onOLECompleteDragEvent(sender, e);
        }

        internal void RaiseOnOLEDragDrop(object sender, __ccrpIPAddress_OLEDragDropEvent e)
        {
            if (onOLEDragDropEvent != null)
                onOLEDragDropEvent(sender, e);
        }

        internal void RaiseOnOLEStartDrag(object sender, __ccrpIPAddress_OLEStartDragEvent e)
        {
            if (onOLEStartDragEvent != null)
                onOLEStartDragEvent(sender, e);
        }

        internal void RaiseOnOLESetData(object sender, __ccrpIPAddress_OLESetDataEvent e)
        {
            if (onOLESetDataEvent != null)
                onOLESetDataEvent(sender, e);
        }

        internal void RaiseOnOLEGiveFeedback(object sender, __ccrpIPAddress_OLEGiveFeedbackEvent e)
        {
            if (onOLEGiveFeedbackEvent != null)
                onOLEGiveFeedbackEvent(sender, e);
        }

        internal void RaiseOnOLEDragOver(object sender, __ccrpIPAddress_OLEDragOverEvent e)
        {
            if (onOLEDragOverEvent != null)
                onOLEDragOverEvent(sender, e);
        }

        /// <summary>
        /// The key and mouse Raise methods below pass their argument objects unchanged as well; any
        /// change a handler makes to a field is visible to later handlers in the list.
        /// </summary>
        internal void RaiseOnKeyUpEvent(object sender, __ccrpIPAddress_KeyUpEvent e)
        {
            if (onKeyUpEventEvent != null)
                onKeyUpEventEvent(sender, e);
        }

        internal void RaiseOnKeyPressEvent(object sender, __ccrpIPAddress_KeyPressEvent e)
        {
            if (onKeyPressEventEvent != null)
                onKeyPressEventEvent(sender, e);
        }

        internal void RaiseOnKeyDownEvent(object sender, __ccrpIPAddress_KeyDownEvent e)
        {
            if (onKeyDownEventEvent != null)
                onKeyDownEventEvent(sender, e);
        }

        internal void RaiseOnMouseUpEvent(object sender, __ccrpIPAddress_MouseUpEvent e)
        {
            if (onMouseUpEventEvent != null)
                onMouseUpEventEvent(sender, e);
        }

        internal void RaiseOnMouseMoveEvent(object sender, __ccrpIPAddress_MouseMoveEvent e)
        {
            if (onMouseMoveEventEvent != null)
                onMouseMoveEventEvent(sender, e);
        }

        internal void RaiseOnMouseDownEvent(object sender, __ccrpIPAddress_MouseDownEvent e)
        {
            if (onMouseDownEventEvent != null)
                onMouseDownEventEvent(sender, e);
        }

        /// <summary>
        /// Plain EventArgs: double-click carries no control-specific data.
        /// </summary>
        internal void RaiseOnDblClick(object sender, System.EventArgs e)
        {
            if (onDblClickEvent != null)
                onDblClickEvent(sender, e);
        }

        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            if (onClickEventEvent != null)
                onClickEventEvent(sender, e);
        }

        internal void RaiseOnFieldGotFocus(object sender, __ccrpIPAddress_FieldGotFocusEvent e)
        {
            if (onFieldGotFocusEvent != null)
                onFieldGotFocusEvent(sender, e);
        }

        internal void RaiseOnFieldLostFocus(object sender, __ccrpIPAddress_FieldLostFocusEvent e)
        {
            if (onFieldLostFocusEvent != null)
                onFieldLostFocusEvent(sender, e);
        }

        internal void RaiseOnChange(object sender, __ccrpIPAddress_ChangeEvent e)
        {
            if (onChangeEvent != null)
                onChangeEvent(sender, e);
        }
    }

    /// <summary>
    /// Each argument class is a plain holder with public writable fields; its constructor stores
    /// each argument as given, without validation or conversion.
    /// </summary>
    public class __ccrpIPAddress_OLECompleteDragEvent
    {
        public int effect;

        public __ccrpIPAddress_OLECompleteDragEvent(int effect)
        {
            this.effect = effect;
        }
    }

    /// <summary>
    /// Carries the data object, the effect, the mouse button and shift state, and float coordinates
    /// for a drop.
    /// </summary>
    public class __ccrpIPAddress_OLEDragDropEvent
    {
        public VBRUN.DataObject data;
        public int effect;
        public System.Int16 button;
        public System.Int16 shift;
        public float x;
        public float y;

        public __ccrpIPAddress_OLEDragDropEvent(VBRUN.DataObject data, int effect, System.Int16 button,
            System.Int16 shift, float x, float y)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Carries the data object and the allowed-effects value for the start of a drag.
    /// </summary>
    public class __ccrpIPAddress_OLEStartDragEvent
    {
        public VBRUN.DataObject data;
        public int allowedEffects;

        public __ccrpIPAddress_OLEStartDragEvent(VBRUN.DataObject data, int allowedEffects)
        {
            this.data = data;
            this.allowedEffects = allowedEffects;
        }
    }

    /// <summary>
    /// Pairs the data object with a 16-bit format number; short and System.Int16 name the same
    /// type.
    /// </summary>
    public class __ccrpIPAddress_OLESetDataEvent
    {
        public VBRUN.DataObject data;
        public System.Int16 dataFormat;

        public __ccrpIPAddress_OLESetDataEvent(VBRUN.DataObject data, short dataFormat)
        {
            this.data = data;
            this.dataFormat = dataFormat;
        }
    }

    /// <summary>
    /// Carries the effect and a flag for default cursors.
    /// </summary>
    public class __ccrpIPAddress_OLEGiveFeedbackEvent
    {
        public int effect;
        public bool defaultCursors;

        public __ccrpIPAddress_OLEGiveFeedbackEvent(int effect, bool defaultCursors)
        {
            this.effect = effect;
            this.defaultCursors = defaultCursors;
        }
    }

    /// <summary>
    /// Same values as the drop event plus a 16-bit state value.
    /// </summary>
    public class __ccrpIPAddress_OLEDragOverEvent
    {
        public VBRUN.DataObject data;
        public int effect;
        public System.Int16 button;
        public System.Int16 shift;
        public float x;
        public float y;
        public System.Int16 state;

        public __ccrpIPAddress_OLEDragOverEvent(VBRUN.DataObject data, int effect, short button, short shift, float x,
            float y, short state)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
            this.state = state;
        }
    }

    /// <summary>
    /// Key code and shift state, both 16-bit; the key-down class has the same shape.
    /// </summary>
    public class __ccrpIPAddress_KeyUpEvent
    {
        public System.Int16 keyCode;
        public System.Int16 shift;

        public __ccrpIPAddress_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Holds a single 16-bit key value.
    /// </summary>
    public class __ccrpIPAddress_KeyPressEvent
    {
        public System.Int16 keyAscii;

        public __ccrpIPAddress_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class __ccrpIPAddress_KeyDownEvent
    {
        public System.Int16 keyCode;
        public System.Int16 shift;

        public __ccrpIPAddress_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Button and shift as 16-bit values and float coordinates, the same shape as the move and down
    /// classes.
    /// </summary>
    public class __ccrpIPAddress_MouseUpEvent
    {
        public System.Int16 button;
        public System.Int16 shift;
        public float x;
        public float y;

        public __ccrpIPAddress_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class __ccrpIPAddress_MouseMoveEvent
    {
        public System.Int16 button;
        public System.Int16 shift;
        public float x;
        public float y;

        public __ccrpIPAddress_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class __ccrpIPAddress_MouseDownEvent
    {
        public System.Int16 button;
        public System.Int16 shift;
        public float x;
        public float y;

        public __ccrpIPAddress_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Holds only the Field object that the control passed.
    /// </summary>
    public class __ccrpIPAddress_FieldGotFocusEvent
    {
        public CCRIPAddress6.Field field;

        public __ccrpIPAddress_FieldGotFocusEvent(CCRIPAddress6.Field field)
        {
            this.field = field;
        }
    }

    /// <summary>
    /// Pairs the Field object with an int value.
    /// </summary>
    public class __ccrpIPAddress_FieldLostFocusEvent
    {
        public CCRIPAddress6.Field field;
        public int value;

        public __ccrpIPAddress_FieldLostFocusEvent(CCRIPAddress6.Field field, int value)
        {
            this.field = field;
            this.value = value;
        }
    }

    /// <summary>
    /// Holds only the Field object, with no old or new value.
    /// </summary>
    public class __ccrpIPAddress_ChangeEvent
    {
        public CCRIPAddress6.Field field;

        public __ccrpIPAddress_ChangeEvent(CCRIPAddress6.Field field)
        {
            this.field = field;
        }
    }
}
