/*
 * Wraps an ActiveX control as a Windows Forms control: AxDVTSID derives from AxHost, which creates
 * the COM object for the class id and calls the AttachInterfaces, CreateSink and DetachSink hooks
 * at points in the control's life. AttachInterfaces stores the COM interface in ocx. Every
 * property and method below forwards to ocx after checking it is set, so none of them can be used
 * before that hook has run. CreateSink joins an event multicaster to the control's connection
 * point and keeps the cookie that DetachSink later uses to disconnect. The internal RaiseOn
 * methods invoke the handler lists that the public event accessors build.
 */
namespace AxAxSID
{
    #pragma warning disable 1591

    /// <summary>
    /// The designer attributes make MouseDownEvent the event the designer picks by default, give
    /// AxHost the class id to create, and keep the control visible at design time. The class id
    /// here must match the string passed to the base constructor, or the attribute and the created
    /// object would refer to different controls.
    /// </summary>
    [System.ComponentModel.DefaultEventAttribute("MouseDownEvent")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{d15fd010-c653-427d-8e52-5ff1f48ecfae}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxDVTSID : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// COM interface of the hosted control; it stays null until AttachInterfaces succeeds.
        /// Every member checks it before use and throws InvalidActiveXStateException while it is
        /// null, so it is the single gate between this wrapper and the ActiveX object.
        /// </summary>
        private AxSID._DVTSID ocx;
        /// <summary>
        /// Sink object built in CreateSink with a reference to this control. That reference gives
        /// it a way to reach the RaiseOn methods. It is kept in a field so it stays reachable for
        /// as long as the connection point holds it.
        /// </summary>
        private AxDVTSIDEventMulticaster eventMulticaster;
        /// <summary>
        /// Handle to the connection-point link made in CreateSink. DetachSink needs it to
        /// disconnect. If CreateSink failed, it stays null and the Disconnect call in DetachSink
        /// throws inside that method's catch.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Backing delegate fields for the public events, one per event. Each is null while no
        /// handler is attached, and the RaiseOn methods test for that before invoking. Events
        /// without extra data use System.EventHandler; the rest use their own handler types, whose
        /// argument classes carry the event's data.
        /// </summary>
        private System.EventHandler InitPropertiesEvent;
        private __DVTSID_ReadPropertiesEventHandler ReadPropertiesEvent;
        private __DVTSID_WritePropertiesEventHandler WritePropertiesEvent;
        private __DVTSID_OnStartStopTaskNakEventHandler OnStartStopTaskNakEvent;
        private System.EventHandler OnStartStopTaskAckEvent;
        private __DVTSID_OnRenameSelectedProductNakEventHandler OnRenameSelectedProductNakEvent;
        private System.EventHandler OnRenameSelectedProductAckEvent;
        private System.EventHandler OnConnectEvent;
        private System.EventHandler OnPaintEvent;
        private __DVTSID_OnInspectModeNakEventHandler OnInspectModeNakEvent;
        private System.EventHandler OnInspectModeAckEvent;
        private __DVTSID_OnTriggerModeNakEventHandler OnTriggerModeNakEvent;
        private System.EventHandler OnTriggerModeAckEvent;
        private __DVTSID_OnProductSelectNakEventHandler OnProductSelectNakEvent;
        private System.EventHandler OnProductSelectAckEvent;
        private __DVTSID_OnProductQueryNakEventHandler OnProductQueryNakEvent;
        /// <summary>
        /// OnProductQueryAck2 and OnProductQueryAck are separate events with separate handler and
        /// argument types. A handler attached to one never receives calls raised on the other.
        /// </summary>
        private __DVTSID_OnProductQueryAck2EventHandler OnProductQueryAck2Event;
        private __DVTSID_OnProductQueryAckEventHandler OnProductQueryAckEvent;
        private __DVTSID_OnTriggerNakEventHandler OnTriggerNakEvent;
        private System.EventHandler OnTriggerAckEvent;
        /// <summary>
        /// Three image events are kept apart: OnImageWithInfo and OnImage2 carry their own argument
        /// types, while OnImage uses plain EventArgs. Each has its own handler list.
        /// </summary>
        private __DVTSID_OnImageWithInfoEventHandler OnImageWithInfoEvent;
        private __DVTSID_OnImage2EventHandler OnImage2Event;
        private System.EventHandler OnImageEvent;
        private System.EventHandler DragEvent;
        /// <summary>
        /// The field gets a doubled suffix because the public event it backs is itself named
        /// ClickEvent.
        /// </summary>
        private System.EventHandler ClickEventEvent;
        private __DVTSID_MouseUpEventHandler MouseUpEventEvent;
        private __DVTSID_MouseMoveEventHandler MouseMoveEventEvent;
        private __DVTSID_MouseDownEventHandler MouseDownEventEvent;

        /// <summary>
        /// The base constructor receives the class id string, and AxHost creates the ActiveX object
        /// from it. No COM member is usable yet at this point, because ocx is only set later in
        /// AttachInterfaces.
        /// </summary>
        public AxDVTSID() : 
                base("d15fd010-c653-427d-8e52-5ff1f48ecfae")
        {
            // Registers CtlShowAboutBox as the handler AxHost calls when its About box is
            // requested. That call reaches the control only once ocx is set; before that,
            // CtlShowAboutBox throws.
            SetAboutBoxDelegate(new AboutBoxDelegate(CtlShowAboutBox));
        }

        /// <summary>
        /// DispId values tie each wrapper member to the dispatch id of the matching COM member.
        /// Hidden serialization keeps the designer from writing this value into generated form
        /// code, so it is read from the live control, never restored at startup.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027089)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string Version
        {
            get
            {
                // A null ocx means AxHost has not yet attached the COM interface, or attaching
                // failed. The exception names the member and the kind of access, here a property
                // read, so the message shows which call came too early.
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("Version", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Version;
            }
        }

        /// <summary>
        /// Read-only value passed straight through from the control as a 32-bit int; nothing here
        /// converts or checks it.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027088)]
        public virtual int hdc
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("hdc", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.hdc;
            }
        }

        /// <summary>
        /// Read-only, with no setter. The int comes from the COM object on every read and is not
        /// cached, so two reads can differ if the control changes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027087)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int hBitmap
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("hBitmap", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.hBitmap;
            }
        }

        /// <summary>
        /// Read and write both go to the COM object; nothing is stored in the wrapper. The value is
        /// of the control's own enum type, so any range rules are enforced, if at all, by the
        /// control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027086)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual AxSID.OrientationEnum Orientation
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("Orientation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Orientation;
            }
            // The setter uses the same null gate as the getter but reports PropertySet as the
            // access kind. Assigning before the control is attached therefore throws instead of
            // being remembered for later.
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("Orientation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Orientation = value;
            }
        }

        /// <summary>
        /// Forwarded read/write of the control's image-size enum. Like the other Hidden properties,
        /// a value set in code is not persisted by the designer, so it must be set again at run
        /// time after the control exists.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027085)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual AxSID.ImageSizeEnum ImageSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("ImageSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageSize;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("ImageSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageSize = value;
            }
        }

        /// <summary>
        /// Forwarded read/write of an enum value on the COM object; the getter and setter each
        /// check ocx separately.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027084)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual AxSID.CCDSizeEnum CCDSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("CCDSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CCDSize;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("CCDSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CCDSize = value;
            }
        }

        /// <summary>
        /// Pass-through of the control's resolution enum. Each get or set is a separate COM call,
        /// with no local copy.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027083)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual AxSID.ResolutionEnum Resolution
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("Resolution", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Resolution;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("Resolution", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Resolution = value;
            }
        }

        /// <summary>
        /// Pass-through of the color-mode enum. Whether a new value takes effect at once or on a
        /// later image is decided inside the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027082)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual AxSID.ColorModeEnum ColorMode
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("ColorMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ColorMode;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("ColorMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ColorMode = value;
            }
        }

        /// <summary>
        /// Forwarded read/write of the mirror enum, guarded like the others so that use before
        /// attachment throws, with Mirror named in the message.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027081)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual AxSID.MirrorEnum Mirror
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("Mirror", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Mirror;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("Mirror", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Mirror = value;
            }
        }

        /// <summary>
        /// Forwarded read/write of the marking enum; the wrapper adds only the null-state check.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027080)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual AxSID.MarkingEnum Marking
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("Marking", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Marking;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("Marking", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Marking = value;
            }
        }

        /// <summary>
        /// Exposed as CtlEnabled and mapped to the COM object's Enabled. It is a separate property
        /// from the inherited Control.Enabled: setting this one changes only the ActiveX control's
        /// own flag.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027079)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CtlEnabled
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("CtlEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Enabled;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("CtlEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Enabled = value;
            }
        }

        /// <summary>
        /// Read-only short taken from the COM object's State member. It is exposed under the Ctl
        /// prefix and has no setter, so callers can observe the value but not assign it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027078)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual short CtlState
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("CtlState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.State;
            }
        }

        /// <summary>
        /// The COM side keeps this color as an OLE_COLOR, an unsigned 32-bit value, as the alias
        /// attribute records. The property converts in both directions so callers work with
        /// System.Drawing.Color.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027077)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color CtlBackColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // GetColorFromOleColor is the AxHost helper that turns the OLE value into a Color.
                // For example, 0x000000FF is read with red in the low byte and comes back as red.
                // Values with the high bit set map to system colors.
                return GetColorFromOleColor(this.ocx.BackColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The reverse conversion packs the Color into the OLE_COLOR layout before
                // assignment. A round trip through set and get therefore returns an equivalent
                // color rather than the same object.
                this.ocx.BackColor = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Same conversion pattern as CtlBackColor, but mapped to the COM object's ForeColor. It is
        /// named with the Ctl prefix so it stays separate from the inherited Control.ForeColor.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027076)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color CtlForeColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("CtlForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.ForeColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("CtlForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ForeColor = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Short passed through unchanged in both directions; the wrapper puts no limit on its
        /// range.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027075)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual short BackStyle
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("BackStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackStyle;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("BackStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackStyle = value;
            }
        }

        /// <summary>
        /// Short forwarded to the control's BorderStyle. It is a separate member from any border
        /// setting of the host form.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027074)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual short BorderStyle
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("BorderStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BorderStyle;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("BorderStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderStyle = value;
            }
        }

        /// <summary>
        /// Port number stored in the COM object. The wrapper does not check its range, so any int,
        /// including zero or negative values, reaches the control as is.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027073)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int RemotePort
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("RemotePort", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RemotePort;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("RemotePort", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RemotePort = value;
            }
        }

        /// <summary>
        /// Host string forwarded to the COM object as given. Null or empty strings are passed on
        /// without checks, so what they do is up to the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027072)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string RemoteHost
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("RemoteHost", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RemoteHost;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new InvalidActiveXStateException("RemoteHost", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RemoteHost = value;
            }
        }

        /// <summary>
        /// Public event whose handlers are kept in InitPropertiesEvent. The accessors are written
        /// out by hand so the backing field can be read directly by RaiseOnInitProperties.
        /// </summary>
        public event System.EventHandler InitProperties
        {
            // Synchronized makes the accessor lock on this instance, so concurrent add and remove
            // calls on any event of this control run one at a time and do not lose each other's
            // changes.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                // Delegate.Combine returns a new list with the handler appended; combining with a
                // null field yields just the new handler. Adding the same handler twice makes it
                // run twice per raise.
                InitPropertiesEvent = ((System.EventHandler)(System.Delegate.Combine(InitPropertiesEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                // Delegate.Remove drops the last matching entry. Removing a handler that was never
                // added leaves the list unchanged, and removing the only handler sets the field
                // back to null.
                InitPropertiesEvent = ((System.EventHandler)(System.Delegate.Remove(InitPropertiesEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for ReadProperties, built with the same locked Combine/Remove pattern. Its
        /// handlers receive the event's own argument type.
        /// </summary>
        public event __DVTSID_ReadPropertiesEventHandler ReadProperties
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                ReadPropertiesEvent = ((__DVTSID_ReadPropertiesEventHandler)(System.Delegate.Combine(ReadPropertiesEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                ReadPropertiesEvent = ((__DVTSID_ReadPropertiesEventHandler)(System.Delegate.Remove(ReadPropertiesEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for WriteProperties; add and remove follow the same locked pattern as every
        /// event here.
        /// </summary>
        public event __DVTSID_WritePropertiesEventHandler WriteProperties
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                WritePropertiesEvent = ((__DVTSID_WritePropertiesEventHandler)(System.Delegate.Combine(WritePropertiesEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                WritePropertiesEvent = ((__DVTSID_WritePropertiesEventHandler)(System.Delegate.Remove(WritePropertiesEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnStartStopTaskNak, whose handlers get a dedicated argument type rather
        /// than plain EventArgs.
        /// </summary>
        public event __DVTSID_OnStartStopTaskNakEventHandler OnStartStopTaskNak
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnStartStopTaskNakEvent = ((__DVTSID_OnStartStopTaskNakEventHandler)(System.Delegate.Combine(OnStartStopTaskNakEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnStartStopTaskNakEvent = ((__DVTSID_OnStartStopTaskNakEventHandler)(System.Delegate.Remove(OnStartStopTaskNakEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnStartStopTaskAck, using plain EventHandler because it carries no
        /// extra data.
        /// </summary>
        public event System.EventHandler OnStartStopTaskAck
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnStartStopTaskAckEvent = ((System.EventHandler)(System.Delegate.Combine(OnStartStopTaskAckEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnStartStopTaskAckEvent = ((System.EventHandler)(System.Delegate.Remove(OnStartStopTaskAckEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnRenameSelectedProductNak, with its own argument type.
        /// </summary>
        public event __DVTSID_OnRenameSelectedProductNakEventHandler OnRenameSelectedProductNak
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnRenameSelectedProductNakEvent = ((__DVTSID_OnRenameSelectedProductNakEventHandler)(System.Delegate.Combine(OnRenameSelectedProductNakEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnRenameSelectedProductNakEvent = ((__DVTSID_OnRenameSelectedProductNakEventHandler)(System.Delegate.Remove(OnRenameSelectedProductNakEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnRenameSelectedProductAck, a plain EventHandler event.
        /// </summary>
        public event System.EventHandler OnRenameSelectedProductAck
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnRenameSelectedProductAckEvent = ((System.EventHandler)(System.Delegate.Combine(OnRenameSelectedProductAckEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnRenameSelectedProductAckEvent = ((System.EventHandler)(System.Delegate.Remove(OnRenameSelectedProductAckEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnConnect, a plain EventHandler event.
        /// </summary>
        public event System.EventHandler OnConnect
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnConnectEvent = ((System.EventHandler)(System.Delegate.Combine(OnConnectEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnConnectEvent = ((System.EventHandler)(System.Delegate.Remove(OnConnectEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for the control's OnPaint event. It is not the protected Control.OnPaint
        /// method, and subscribing here does not override painting.
        /// </summary>
        public event System.EventHandler OnPaint
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnPaintEvent = ((System.EventHandler)(System.Delegate.Combine(OnPaintEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnPaintEvent = ((System.EventHandler)(System.Delegate.Remove(OnPaintEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnInspectModeNak, with a dedicated argument type.
        /// </summary>
        public event __DVTSID_OnInspectModeNakEventHandler OnInspectModeNak
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnInspectModeNakEvent = ((__DVTSID_OnInspectModeNakEventHandler)(System.Delegate.Combine(OnInspectModeNakEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnInspectModeNakEvent = ((__DVTSID_OnInspectModeNakEventHandler)(System.Delegate.Remove(OnInspectModeNakEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnInspectModeAck, a plain EventHandler event.
        /// </summary>
        public event System.EventHandler OnInspectModeAck
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnInspectModeAckEvent = ((System.EventHandler)(System.Delegate.Combine(OnInspectModeAckEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnInspectModeAckEvent = ((System.EventHandler)(System.Delegate.Remove(OnInspectModeAckEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnTriggerModeNak, with a dedicated argument type.
        /// </summary>
        public event __DVTSID_OnTriggerModeNakEventHandler OnTriggerModeNak
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnTriggerModeNakEvent = ((__DVTSID_OnTriggerModeNakEventHandler)(System.Delegate.Combine(OnTriggerModeNakEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnTriggerModeNakEvent = ((__DVTSID_OnTriggerModeNakEventHandler)(System.Delegate.Remove(OnTriggerModeNakEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnTriggerModeAck, a plain EventHandler event.
        /// </summary>
        public event System.EventHandler OnTriggerModeAck
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnTriggerModeAckEvent = ((System.EventHandler)(System.Delegate.Combine(OnTriggerModeAckEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnTriggerModeAckEvent = ((System.EventHandler)(System.Delegate.Remove(OnTriggerModeAckEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnProductSelectNak, with a dedicated argument type.
        /// </summary>
        public event __DVTSID_OnProductSelectNakEventHandler OnProductSelectNak
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnProductSelectNakEvent = ((__DVTSID_OnProductSelectNakEventHandler)(System.Delegate.Combine(OnProductSelectNakEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnProductSelectNakEvent = ((__DVTSID_OnProductSelectNakEventHandler)(System.Delegate.Remove(OnProductSelectNakEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnProductSelectAck, a plain EventHandler event.
        /// </summary>
        public event System.EventHandler OnProductSelectAck
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnProductSelectAckEvent = ((System.EventHandler)(System.Delegate.Combine(OnProductSelectAckEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnProductSelectAckEvent = ((System.EventHandler)(System.Delegate.Remove(OnProductSelectAckEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnProductQueryNak, with a dedicated argument type.
        /// </summary>
        public event __DVTSID_OnProductQueryNakEventHandler OnProductQueryNak
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnProductQueryNakEvent = ((__DVTSID_OnProductQueryNakEventHandler)(System.Delegate.Combine(OnProductQueryNakEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnProductQueryNakEvent = ((__DVTSID_OnProductQueryNakEventHandler)(System.Delegate.Remove(OnProductQueryNakEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnProductQueryAck2, kept apart from OnProductQueryAck.
        /// </summary>
        public event __DVTSID_OnProductQueryAck2EventHandler OnProductQueryAck2
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnProductQueryAck2Event = ((__DVTSID_OnProductQueryAck2EventHandler)(System.Delegate.Combine(OnProductQueryAck2Event, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnProductQueryAck2Event = ((__DVTSID_OnProductQueryAck2EventHandler)(System.Delegate.Remove(OnProductQueryAck2Event, value)));
            }
        }

        /// <summary>
        /// Handler list for OnProductQueryAck, with its own argument type.
        /// </summary>
        public event __DVTSID_OnProductQueryAckEventHandler OnProductQueryAck
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnProductQueryAckEvent = ((__DVTSID_OnProductQueryAckEventHandler)(System.Delegate.Combine(OnProductQueryAckEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnProductQueryAckEvent = ((__DVTSID_OnProductQueryAckEventHandler)(System.Delegate.Remove(OnProductQueryAckEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnTriggerNak, with a dedicated argument type.
        /// </summary>
        public event __DVTSID_OnTriggerNakEventHandler OnTriggerNak
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnTriggerNakEvent = ((__DVTSID_OnTriggerNakEventHandler)(System.Delegate.Combine(OnTriggerNakEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnTriggerNakEvent = ((__DVTSID_OnTriggerNakEventHandler)(System.Delegate.Remove(OnTriggerNakEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnTriggerAck, a plain EventHandler event.
        /// </summary>
        public event System.EventHandler OnTriggerAck
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnTriggerAckEvent = ((System.EventHandler)(System.Delegate.Combine(OnTriggerAckEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnTriggerAckEvent = ((System.EventHandler)(System.Delegate.Remove(OnTriggerAckEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnImageWithInfo, with its own argument type.
        /// </summary>
        public event __DVTSID_OnImageWithInfoEventHandler OnImageWithInfo
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnImageWithInfoEvent = ((__DVTSID_OnImageWithInfoEventHandler)(System.Delegate.Combine(OnImageWithInfoEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnImageWithInfoEvent = ((__DVTSID_OnImageWithInfoEventHandler)(System.Delegate.Remove(OnImageWithInfoEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for OnImage2, with its own argument type.
        /// </summary>
        public event __DVTSID_OnImage2EventHandler OnImage2
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnImage2Event = ((__DVTSID_OnImage2EventHandler)(System.Delegate.Combine(OnImage2Event, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnImage2Event = ((__DVTSID_OnImage2EventHandler)(System.Delegate.Remove(OnImage2Event, value)));
            }
        }

        /// <summary>
        /// Handler list for OnImage, a plain EventHandler event.
        /// </summary>
        public event System.EventHandler OnImage
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                OnImageEvent = ((System.EventHandler)(System.Delegate.Combine(OnImageEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                OnImageEvent = ((System.EventHandler)(System.Delegate.Remove(OnImageEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for the control's Drag event, declared here with plain EventHandler.
        /// </summary>
        public event System.EventHandler Drag
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                DragEvent = ((System.EventHandler)(System.Delegate.Combine(DragEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                DragEvent = ((System.EventHandler)(System.Delegate.Remove(DragEvent, value)));
            }
        }

        /// <summary>
        /// Public event named ClickEvent, kept apart from the inherited Control.Click.
        /// </summary>
        public event System.EventHandler ClickEvent
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                ClickEventEvent = ((System.EventHandler)(System.Delegate.Combine(ClickEventEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                ClickEventEvent = ((System.EventHandler)(System.Delegate.Remove(ClickEventEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for MouseUpEvent. Its argument type is the control's own, not
        /// System.Windows.Forms.MouseEventArgs.
        /// </summary>
        public event __DVTSID_MouseUpEventHandler MouseUpEvent
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                MouseUpEventEvent = ((__DVTSID_MouseUpEventHandler)(System.Delegate.Combine(MouseUpEventEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                MouseUpEventEvent = ((__DVTSID_MouseUpEventHandler)(System.Delegate.Remove(MouseUpEventEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for MouseMoveEvent, with the control's own argument type.
        /// </summary>
        public event __DVTSID_MouseMoveEventHandler MouseMoveEvent
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                MouseMoveEventEvent = ((__DVTSID_MouseMoveEventHandler)(System.Delegate.Combine(MouseMoveEventEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                MouseMoveEventEvent = ((__DVTSID_MouseMoveEventHandler)(System.Delegate.Remove(MouseMoveEventEvent, value)));
            }
        }

        /// <summary>
        /// Handler list for MouseDownEvent, the event named in the class's DefaultEventAttribute.
        /// </summary>
        public event __DVTSID_MouseDownEventHandler MouseDownEvent
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                MouseDownEventEvent = ((__DVTSID_MouseDownEventHandler)(System.Delegate.Combine(MouseDownEventEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                MouseDownEventEvent = ((__DVTSID_MouseDownEventHandler)(System.Delegate.Remove(MouseDownEventEvent, value)));
            }
        }

        /// <summary>
        /// Passes the short straight to the COM method and returns its result as an untyped object.
        /// Callers must cast it themselves.
        /// </summary>
        public virtual object lobyte(short wparam)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("lobyte", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.lobyte(wparam);
        }

        /// <summary>
        /// Same shape as lobyte: forwards the short argument and returns the COM result as an
        /// object.
        /// </summary>
        public virtual object hibyte(short wparam)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("hibyte", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.hibyte(wparam);
        }

        /// <summary>
        /// Forwards with no arguments and returns whatever object the COM method gives back.
        /// </summary>
        public virtual object StopImages()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("StopImages", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StopImages();
        }

        /// <summary>
        /// The parameter is marked Optional for COM callers, but from C# it is a normal enum
        /// argument, and the chosen value is passed on unchanged.
        /// </summary>
        public virtual object PlayImages([System.Runtime.InteropServices.Optional()] AxSID.ImageTypeEnum imageType)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("PlayImages", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayImages(imageType);
        }

        /// <summary>
        /// Forwards the path string unchanged; the wrapper does no path checks, so file errors are
        /// up to the control.
        /// </summary>
        public virtual void SaveAcquisitionWindow(string filePath)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SaveAcquisitionWindow", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SaveAcquisitionWindow(filePath);
        }

        /// <summary>
        /// Forwards the path to the COM SaveImage method; as with SaveAcquisitionWindow, nothing
        /// here checks the path.
        /// </summary>
        public virtual void SaveImage(string filePath)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SaveImage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SaveImage(filePath);
        }

        /// <summary>
        /// The enum is passed by reference, so any value the COM method writes back appears in the
        /// caller's variable after the call.
        /// </summary>
        public virtual void SendInspectMode(ref AxSID.InspectModeEnum inspectMode)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SendInspectMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SendInspectMode(ref inspectMode);
        }

        /// <summary>
        /// By-reference enum argument; a value the control leaves in it flows back to the caller.
        /// </summary>
        public virtual void SendTriggerMode(ref AxSID.TriggerModeEnum triggerMode)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SendTriggerMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SendTriggerMode(ref triggerMode);
        }

        /// <summary>
        /// The task name goes by reference, so the caller must pass a variable, and any change the
        /// control makes to the string is visible afterwards.
        /// </summary>
        public virtual void SendStopTask(ref string sTaskName)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SendStopTask", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SendStopTask(ref sTaskName);
        }

        /// <summary>
        /// Same by-reference pattern as SendStopTask, forwarding the task name to the start method.
        /// </summary>
        public virtual void SendStartTask(ref string sTaskName)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SendStartTask", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SendStartTask(ref sTaskName);
        }

        /// <summary>
        /// The new name is passed by reference to the COM method; the wrapper does not check it for
        /// null or empty.
        /// </summary>
        public virtual void SendRenameSelectedProduct(ref string sNewName)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SendRenameSelectedProduct", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SendRenameSelectedProduct(ref sNewName);
        }

        /// <summary>
        /// The product id goes as a by-reference short, so ids are limited to the short range
        /// before they reach the control.
        /// </summary>
        public virtual void SendProductSelectByID(ref short nProdID)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SendProductSelectByID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SendProductSelectByID(ref nProdID);
        }

        /// <summary>
        /// The product name is passed by reference, unchecked, to the COM method.
        /// </summary>
        public virtual void SendProductSelectByName(ref string sProductName)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SendProductSelectByName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SendProductSelectByName(ref sProductName);
        }

        /// <summary>
        /// A separate COM method from SendProductSelectByID, though both take a by-reference short
        /// id.
        /// </summary>
        public virtual void SendProductSelect(ref short nProdID)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SendProductSelect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SendProductSelect(ref nProdID);
        }

        /// <summary>
        /// Forwards the call with no arguments.
        /// </summary>
        public virtual void SendProductQuery()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SendProductQuery", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SendProductQuery();
        }

        /// <summary>
        /// Forwards the call with no arguments.
        /// </summary>
        public virtual void SendTrigger()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SendTrigger", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SendTrigger();
        }

        /// <summary>
        /// Forwards a single byte, 0 to 255, to the control.
        /// </summary>
        public virtual void SendByte(byte data)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SendByte", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SendByte(data);
        }

        /// <summary>
        /// Forwards the call with no arguments.
        /// </summary>
        public virtual void ClearImage()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("ClearImage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClearImage();
        }

        /// <summary>
        /// Forwards the call. Like every method here, it throws if ocx was never attached instead
        /// of doing nothing.
        /// </summary>
        public virtual void Disconnect()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("Disconnect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Disconnect();
        }

        /// <summary>
        /// Both parameters are by reference and marked Optional for COM. From C#, variables must
        /// still be supplied, and any values the control writes into them flow back.
        /// </summary>
        public virtual void connect([System.Runtime.InteropServices.Optional()] ref string remHost, [System.Runtime.InteropServices.Optional()] ref int remPort)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("connect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.connect(ref remHost, ref remPort);
        }

        /// <summary>
        /// Registered in the constructor as the About box delegate. It reaches the COM ShowAboutBox
        /// only once ocx is set; before that, it throws.
        /// </summary>
        public virtual void CtlShowAboutBox()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("CtlShowAboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowAboutBox();
        }

        /// <summary>
        /// AxHost calls this hook to start receiving the control's events.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster gets this control so it has a target to forward events to. It
                // must exist before the cookie is made, because the cookie registers it with the
                // control.
                this.eventMulticaster = new AxDVTSIDEventMulticaster(this);
                // Advises the multicaster on the control's connection point for the event
                // interface given by the type argument. This uses ocx, so it depends on
                // AttachInterfaces having run first. Any failure here is caught below, and no
                // events then arrive.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(AxSID.__DVTSID));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this hook to stop event delivery.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // Disconnects the multicaster from the control's connection point. A null cookie
                // or a failed disconnect throws inside the try and is swallowed by the catch.
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this hook once the underlying object exists, so the typed interface can be
        /// captured.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // Casts the raw object from GetOcx to the control's interface. If the cast or call
                // throws, the catch leaves ocx null, and from then on every member throws
                // InvalidActiveXStateException.
                this.ocx = ((AxSID._DVTSID)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Raise methods are internal, so only code in this assembly can fire the public events.
        /// The multicaster built in CreateSink holds this control and thus can reach them.
        /// </summary>
        internal void RaiseOnInitProperties(object sender, System.EventArgs e)
        {
            // The null test skips the call when no handler is attached. Handlers run in the order
            // they were added, and one that throws stops those after it and passes the exception
            // to the caller.
            if (InitPropertiesEvent != null)
                this.InitPropertiesEvent(sender, e);
        }

        /// <summary>
        /// Invokes the ReadProperties handlers with the given argument object, if any are attached.
        /// </summary>
        internal void RaiseOnReadProperties(object sender, __DVTSID_ReadPropertiesEvent e)
        {
            if (ReadPropertiesEvent != null)
                this.ReadPropertiesEvent(sender, e);
        }

        /// <summary>
        /// Invokes the WriteProperties handlers with the given argument object, if any are
        /// attached.
        /// </summary>
        internal void RaiseOnWriteProperties(object sender, __DVTSID_WritePropertiesEvent e)
        {
            if (WritePropertiesEvent != null)
                this.WritePropertiesEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnStartStopTaskNak handlers, passing the sender and argument object through
        /// unchanged.
        /// </summary>
        internal void RaiseOnOnStartStopTaskNak(object sender, __DVTSID_OnStartStopTaskNakEvent e)
        {
            if (OnStartStopTaskNakEvent != null)
                this.OnStartStopTaskNakEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnStartStopTaskAck handlers, if any are attached.
        /// </summary>
        internal void RaiseOnOnStartStopTaskAck(object sender, System.EventArgs e)
        {
            if (OnStartStopTaskAckEvent != null)
                this.OnStartStopTaskAckEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnRenameSelectedProductNak handlers with the event's argument object.
        /// </summary>
        internal void RaiseOnOnRenameSelectedProductNak(object sender, __DVTSID_OnRenameSelectedProductNakEvent e)
        {
            if (OnRenameSelectedProductNakEvent != null)
                this.OnRenameSelectedProductNakEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnRenameSelectedProductAck handlers, if any are attached.
        /// </summary>
        internal void RaiseOnOnRenameSelectedProductAck(object sender, System.EventArgs e)
        {
            if (OnRenameSelectedProductAckEvent != null)
                this.OnRenameSelectedProductAckEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnConnect handlers, if any are attached.
        /// </summary>
        internal void RaiseOnOnConnect(object sender, System.EventArgs e)
        {
            if (OnConnectEvent != null)
                this.OnConnectEvent(sender, e);
        }

        /// <summary>
        /// Invokes handlers of the OnPaint event, not the inherited painting method.
        /// </summary>
        internal void RaiseOnOnPaint(object sender, System.EventArgs e)
        {
            if (OnPaintEvent != null)
                this.OnPaintEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnInspectModeNak handlers with the event's argument object.
        /// </summary>
        internal void RaiseOnOnInspectModeNak(object sender, __DVTSID_OnInspectModeNakEvent e)
        {
            if (OnInspectModeNakEvent != null)
                this.OnInspectModeNakEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnInspectModeAck handlers, if any are attached.
        /// </summary>
        internal void RaiseOnOnInspectModeAck(object sender, System.EventArgs e)
        {
            if (OnInspectModeAckEvent != null)
                this.OnInspectModeAckEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnTriggerModeNak handlers with the event's argument object.
        /// </summary>
        internal void RaiseOnOnTriggerModeNak(object sender, __DVTSID_OnTriggerModeNakEvent e)
        {
            if (OnTriggerModeNakEvent != null)
                this.OnTriggerModeNakEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnTriggerModeAck handlers, if any are attached.
        /// </summary>
        internal void RaiseOnOnTriggerModeAck(object sender, System.EventArgs e)
        {
            if (OnTriggerModeAckEvent != null)
                this.OnTriggerModeAckEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnProductSelectNak handlers with the event's argument object.
        /// </summary>
        internal void RaiseOnOnProductSelectNak(object sender, __DVTSID_OnProductSelectNakEvent e)
        {
            if (OnProductSelectNakEvent != null)
                this.OnProductSelectNakEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnProductSelectAck handlers, if any are attached.
        /// </summary>
        internal void RaiseOnOnProductSelectAck(object sender, System.EventArgs e)
        {
            if (OnProductSelectAckEvent != null)
                this.OnProductSelectAckEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnProductQueryNak handlers with the event's argument object.
        /// </summary>
        internal void RaiseOnOnProductQueryNak(object sender, __DVTSID_OnProductQueryNakEvent e)
        {
            if (OnProductQueryNakEvent != null)
                this.OnProductQueryNakEvent(sender, e);
        }

        /// <summary>
        /// Invokes only the OnProductQueryAck2 list; handlers of OnProductQueryAck are not called
        /// from here.
        /// </summary>
        internal void RaiseOnOnProductQueryAck2(object sender, __DVTSID_OnProductQueryAck2Event e)
        {
            if (OnProductQueryAck2Event != null)
                this.OnProductQueryAck2Event(sender, e);
        }

        /// <summary>
        /// Invokes only the OnProductQueryAck list, with its own argument type.
        /// </summary>
        internal void RaiseOnOnProductQueryAck(object sender, __DVTSID_OnProductQueryAckEvent e)
        {
            if (OnProductQueryAckEvent != null)
                this.OnProductQueryAckEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnTriggerNak handlers with the event's argument object.
        /// </summary>
        internal void RaiseOnOnTriggerNak(object sender, __DVTSID_OnTriggerNakEvent e)
        {
            if (OnTriggerNakEvent != null)
                this.OnTriggerNakEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnTriggerAck handlers, if any are attached.
        /// </summary>
        internal void RaiseOnOnTriggerAck(object sender, System.EventArgs e)
        {
            if (OnTriggerAckEvent != null)
                this.OnTriggerAckEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnImageWithInfo handlers with the event's argument object.
        /// </summary>
        internal void RaiseOnOnImageWithInfo(object sender, __DVTSID_OnImageWithInfoEvent e)
        {
            if (OnImageWithInfoEvent != null)
                this.OnImageWithInfoEvent(sender, e);
        }

        /// <summary>
        /// Invokes OnImage2 handlers with the event's argument object.
        /// </summary>
        internal void RaiseOnOnImage2(object sender, __DVTSID_OnImage2Event e)
        {
            if (OnImage2Event != null)
                this.OnImage2Event(sender, e);
        }

        /// <summary>
        /// Invokes OnImage handlers, if any are attached.
        /// </summary>
        internal void RaiseOnOnImage(object sender, System.EventArgs e)
        {
            if (OnImageEvent != null)
                this.OnImageEvent(sender, e);
        }

        /// <summary>
        /// Invokes handlers of the Drag event declared in this class.
        /// </summary>
        internal void RaiseOnDrag(object sender, System.EventArgs e)
        {
            if (DragEvent != null)
                this.DragEvent(sender, e);
        }

        /// <summary>
        /// Invokes ClickEvent handlers, which are separate from the inherited Click event.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            if (ClickEventEvent != null)
                this.ClickEventEvent(sender, e);
        }

        /// <summary>
        /// Invokes MouseUpEvent handlers with the control's own mouse argument type.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, __DVTSID_MouseUpEvent e)
        {
            if (MouseUpEventEvent != null)
                this.MouseUpEventEvent(sender, e);
        }

        /// <summary>
        /// Invokes MouseMoveEvent handlers with the control's own mouse argument type.
        /// </summary>
        internal void RaiseOnMouseMoveEvent(object sender, __DVTSID_MouseMoveEvent e)
        {
            if (MouseMoveEventEvent != null)
                this.MouseMoveEventEvent(sender, e);
        }

        /// <summary>
        /// Invokes MouseDownEvent handlers, the designer's default event for this control.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, __DVTSID_MouseDownEvent e)
        {
            if (MouseDownEventEvent != null)
                this.MouseDownEventEvent(sender, e);
        }
    }

    #pragma warning restore 1591
}
