/*
 * Wraps a COM ActiveX control in a Windows Forms control so that it can be placed on a form and
 * driven from .NET code. Every property and method first checks that the control's interface
 * pointer, ocx, has been obtained. It then forwards the call unchanged, so values, index ranges
 * and errors are all decided by the COM object. Events run the other way: the COM object calls a
 * sink connected in CreateSink, and the internal RaiseOn methods invoke the delegates attached
 * through the public events. AxHost drives the lifecycle by calling AttachInterfaces to fill ocx,
 * CreateSink to connect the sink and DetachSink to disconnect it, so no member works until the
 * underlying control exists.
 */
namespace AxAxOBVODEXMgr {
    using System;
    using System.Windows.Forms;
    
    
    /// <summary>
    ///AxHost Inteface for OBVODEXManager Control
    ///</summary>
    [System.ComponentModel.DefaultEventAttribute("BrowseAck")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{4ae9ff79-07e1-4c77-b32b-f25bf17ca2d2}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxOBVODEXManager : System.Windows.Forms.AxHost {
        
        /// <summary>
        /// Interface to the live ActiveX object. It is null until AttachInterfaces succeeds, and
        /// while it is null every property and method below throws InvalidActiveXStateException
        /// naming the member and whether it was a get, a set or a call.
        /// </summary>
        private AxOBVODEXMgr._OBVODEXManager ocx;
        
        /// <summary>
        /// Sink object handed to the COM connection point in CreateSink. It is built with a
        /// reference to this host and kept in a field alongside the cookie that connects it.
        /// </summary>
        private AxOBVODEXManagerEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Handle returned when the sink is connected in CreateSink; DetachSink calls Disconnect on
        /// it. If CreateSink threw before the assignment, this stays null.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Backing delegate for FirmwareLoadNak. It starts null, grows through Delegate.Combine in
        /// the add accessor and is invoked only by RaiseOnFirmwareLoadNak. Each of the fourteen
        /// delegate fields here, this one included, follows the same pattern for its own event and
        /// delegate type.
        /// </summary>
        private __OBVODEXManager_FirmwareLoadNakEventHandler firmwareLoadNakHandler;

        private __OBVODEXManager_FirmwareLoadAckEventHandler firmwareLoadAckHandler;

        private __OBVODEXManager_DiagnosticsNakEventHandler diagnosticsNakHandler;

        private __OBVODEXManager_DiagnosticsAckEventHandler diagnosticsAckHandler;

        /// <summary>
        /// Separate from systemCrashedHandler: the two crash notifications are distinct events with
        /// distinct delegate types, so subscribing to one never delivers the other.
        /// </summary>
        private __OBVODEXManager_SystemCrashedWithLogEventHandler systemCrashedWithLogHandler;

        private __OBVODEXManager_SystemCrashedEventHandler systemCrashedHandler;

        private __OBVODEXManager_BackupSystemFileNakEventHandler backupSystemFileNakHandler;

        private __OBVODEXManager_BackupSystemFileAckEventHandler backupSystemFileAckHandler;

        private __OBVODEXManager_RestoreSystemFileNakEventHandler restoreSystemFileNakHandler;

        private __OBVODEXManager_RestoreSystemFileAckEventHandler restoreSystemFileAckHandler;

        private __OBVODEXManager_EditSysNakEventHandler editSysNakHandler;

        private __OBVODEXManager_EditSysAckEventHandler editSysAckHandler;

        private __OBVODEXManager_BrowseNakEventHandler browseNakHandler;

        /// <summary>
        /// Backing delegate for BrowseAck, which the DefaultEvent attribute on the class makes the
        /// event the designer wires when the control is double-clicked.
        /// </summary>
        private __OBVODEXManager_BrowseAckEventHandler browseAckHandler;

        /// <summary>
        /// Passes the CLSID string to AxHost, which uses it when it creates the ActiveX instance;
        /// it has to agree with the ClsidAttribute on the class. This constructor never sets ocx,
        /// so it is still null when construction returns.
        /// </summary>
        public AxOBVODEXManager() : 
                base("4ae9ff79-07e1-4c77-b32b-f25bf17ca2d2") {
            // Registers CtlshowAboutBox as the routine AxHost runs for its About box command. If
            // that command runs before ocx is set, the call throws instead of showing anything.
            this.SetAboutBoxDelegate(new System.Windows.Forms.AxHost.AboutBoxDelegate(this.CtlshowAboutBox));
        }
        
        /// <summary>
        /// Hidden serialization stops the designer from writing this value into form initialization
        /// code. The same setting is on every property below, so any value must be read or set from
        /// code at run time, after the control exists.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027099)]
        public virtual short NumSystems {
            // Read-only, with no setter, so the count can change only inside the COM object.
            // Nothing is cached, so each read asks the COM object again.
            get {
                // Guard repeated in every member. ocx is null before AttachInterfaces has run, or
                // after it failed. Calling through it would raise a bare NullReferenceException,
                // so a descriptive InvalidActiveXStateException is thrown instead.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("NumSystems", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as a 16-bit short, the same type the get_Sys methods take for their
                // index argument.
                return this.ocx.NumSystems;
            }
        }
        
        /// <summary>
        /// Read-only property whose .NET name, Ctlstate, differs from the COM member it reads,
        /// state. Code that searches for one name will not find the other.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027098)]
        public virtual AxOBVODEXMgr.CtrlState Ctlstate {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Ctlstate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.state;
            }
        }
        
        /// <summary>
        /// Pass-through in both directions with no range check here. Any int, including negatives
        /// or values above the TCP port range, reaches the COM object as given, and any rejection
        /// comes from there.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027086)]
        public virtual int TCPPort {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TCPPort", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TCPPort;
            }
            // The setter reports PropertySet as the invoke kind, so the exception identifies a
            // failed write rather than a read.
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TCPPort", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TCPPort = value;
            }
        }
        
        /// <summary>
        /// EditTO, DiagMsgTO, BrowseTO and SysFileTO are four plain int pass-throughs. No unit
        /// conversion, clamping or validation is applied in this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027085)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int EditTO {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EditTO", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EditTO;
            }
            // A write is visible on the next read only if the COM object keeps it, because the
            // wrapper holds no copy of its own.
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EditTO", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EditTO = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027084)]
        public virtual int DiagMsgTO {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DiagMsgTO", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DiagMsgTO;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DiagMsgTO", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DiagMsgTO = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027083)]
        public virtual int BrowseTO {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BrowseTO", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BrowseTO;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BrowseTO", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BrowseTO = value;
            }
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027082)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int SysFileTO {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SysFileTO", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SysFileTO;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SysFileTO", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SysFileTO = value;
            }
        }
        
        /// <summary>
        /// Boolean pass-through. Each read queries the COM object again, so a change made inside
        /// the control is seen at once.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027081)]
        public virtual bool EraseFlashOnDwnld {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EraseFlashOnDwnld", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EraseFlashOnDwnld;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EraseFlashOnDwnld", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EraseFlashOnDwnld = value;
            }
        }
        
        /// <summary>
        /// The string is forwarded as given; null and empty values are not checked here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027080)]
        public virtual string FWKPath {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FWKPath", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FWKPath;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FWKPath", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FWKPath = value;
            }
        }
        
        /// <summary>
        /// Browsable false hides CodeLoading from the property grid as well as from serialization,
        /// so only code can reach it. The seven option properties after it carry the same pair of
        /// attributes.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027079)]
        public virtual AxOBVODEXMgr.CodeType CodeLoading {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CodeLoading", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CodeLoading;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CodeLoading", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CodeLoading = value;
            }
        }
        
        /// <summary>
        /// ProdOpts uses optsNoIgn, the next three use optsAll and the last three use optsNoApp.
        /// Each is a distinct type from the control's library, so only values of the matching type
        /// compile for each property.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027078)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual AxOBVODEXMgr.optsNoIgn ProdOpts {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ProdOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ProdOpts;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ProdOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ProdOpts = value;
            }
        }
        
        /// <summary>
        /// Same optsAll type as ModMasterOpts and BackScriptsOpts, so a value read from one of
        /// those can be assigned here directly.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027077)]
        public virtual AxOBVODEXMgr.optsAll EtherTermOpts {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EtherTermOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EtherTermOpts;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EtherTermOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EtherTermOpts = value;
            }
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027076)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual AxOBVODEXMgr.optsAll ModMasterOpts {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ModMasterOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ModMasterOpts;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ModMasterOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ModMasterOpts = value;
            }
        }
        
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027075)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual AxOBVODEXMgr.optsAll BackScriptsOpts {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BackScriptsOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackScriptsOpts;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BackScriptsOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackScriptsOpts = value;
            }
        }
        
        /// <summary>
        /// First of three properties typed optsNoApp. A value from an optsAll property cannot be
        /// assigned here without an explicit conversion.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027074)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual AxOBVODEXMgr.optsNoApp TerminalOpts {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TerminalOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TerminalOpts;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TerminalOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TerminalOpts = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027073)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual AxOBVODEXMgr.optsNoApp IOParamsOpts {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IOParamsOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IOParamsOpts;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IOParamsOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IOParamsOpts = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027072)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual AxOBVODEXMgr.optsNoApp SecurityOpts {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SecurityOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SecurityOpts;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SecurityOpts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SecurityOpts = value;
            }
        }
        
        /// <summary>
        /// Event accessors written out by hand. add combines the new delegate into the private
        /// field and remove strips it out. Synchronized makes each accessor lock on this instance,
        /// so concurrent subscribe and unsubscribe calls on one control cannot overwrite each
        /// other's change to the field.
        /// </summary>
        public event __OBVODEXManager_FirmwareLoadNakEventHandler FirmwareLoadNak {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Delegate.Combine with a null field returns value itself. Adding the same handler
                // twice makes it run twice for every event.
                this.firmwareLoadNakHandler = ((__OBVODEXManager_FirmwareLoadNakEventHandler)(System.Delegate.Combine(this.firmwareLoadNakHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Delegate.Remove drops the last matching occurrence. Removing a handler that was
                // never added leaves the field unchanged. Removing the only one sets the field
                // back to null, which the null check in RaiseOnFirmwareLoadNak relies on.
                this.firmwareLoadNakHandler = ((__OBVODEXManager_FirmwareLoadNakEventHandler)(System.Delegate.Remove(this.firmwareLoadNakHandler, value)));
            }
        }
        
        public event __OBVODEXManager_FirmwareLoadAckEventHandler FirmwareLoadAck {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.firmwareLoadAckHandler = ((__OBVODEXManager_FirmwareLoadAckEventHandler)(System.Delegate.Combine(this.firmwareLoadAckHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.firmwareLoadAckHandler = ((__OBVODEXManager_FirmwareLoadAckEventHandler)(System.Delegate.Remove(this.firmwareLoadAckHandler, value)));
            }
        }
        
        public event __OBVODEXManager_DiagnosticsNakEventHandler DiagnosticsNak {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.diagnosticsNakHandler = ((__OBVODEXManager_DiagnosticsNakEventHandler)(System.Delegate.Combine(this.diagnosticsNakHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.diagnosticsNakHandler = ((__OBVODEXManager_DiagnosticsNakEventHandler)(System.Delegate.Remove(this.diagnosticsNakHandler, value)));
            }
        }
        
        public event __OBVODEXManager_DiagnosticsAckEventHandler DiagnosticsAck {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.diagnosticsAckHandler = ((__OBVODEXManager_DiagnosticsAckEventHandler)(System.Delegate.Combine(this.diagnosticsAckHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.diagnosticsAckHandler = ((__OBVODEXManager_DiagnosticsAckEventHandler)(System.Delegate.Remove(this.diagnosticsAckHandler, value)));
            }
        }
        
        /// <summary>
        /// SystemCrashedWithLog has its own delegate field and raise method, separate from
        /// SystemCrashed below.
        /// </summary>
        public event __OBVODEXManager_SystemCrashedWithLogEventHandler SystemCrashedWithLog {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.systemCrashedWithLogHandler = ((__OBVODEXManager_SystemCrashedWithLogEventHandler)(System.Delegate.Combine(this.systemCrashedWithLogHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.systemCrashedWithLogHandler = ((__OBVODEXManager_SystemCrashedWithLogEventHandler)(System.Delegate.Remove(this.systemCrashedWithLogHandler, value)));
            }
        }
        
        public event __OBVODEXManager_SystemCrashedEventHandler SystemCrashed {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.systemCrashedHandler = ((__OBVODEXManager_SystemCrashedEventHandler)(System.Delegate.Combine(this.systemCrashedHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.systemCrashedHandler = ((__OBVODEXManager_SystemCrashedEventHandler)(System.Delegate.Remove(this.systemCrashedHandler, value)));
            }
        }
        
        public event __OBVODEXManager_BackupSystemFileNakEventHandler BackupSystemFileNak {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.backupSystemFileNakHandler = ((__OBVODEXManager_BackupSystemFileNakEventHandler)(System.Delegate.Combine(this.backupSystemFileNakHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.backupSystemFileNakHandler = ((__OBVODEXManager_BackupSystemFileNakEventHandler)(System.Delegate.Remove(this.backupSystemFileNakHandler, value)));
            }
        }
        
        public event __OBVODEXManager_BackupSystemFileAckEventHandler BackupSystemFileAck {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.backupSystemFileAckHandler = ((__OBVODEXManager_BackupSystemFileAckEventHandler)(System.Delegate.Combine(this.backupSystemFileAckHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.backupSystemFileAckHandler = ((__OBVODEXManager_BackupSystemFileAckEventHandler)(System.Delegate.Remove(this.backupSystemFileAckHandler, value)));
            }
        }
        
        public event __OBVODEXManager_RestoreSystemFileNakEventHandler RestoreSystemFileNak {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.restoreSystemFileNakHandler = ((__OBVODEXManager_RestoreSystemFileNakEventHandler)(System.Delegate.Combine(this.restoreSystemFileNakHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.restoreSystemFileNakHandler = ((__OBVODEXManager_RestoreSystemFileNakEventHandler)(System.Delegate.Remove(this.restoreSystemFileNakHandler, value)));
            }
        }
        
        public event __OBVODEXManager_RestoreSystemFileAckEventHandler RestoreSystemFileAck {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.restoreSystemFileAckHandler = ((__OBVODEXManager_RestoreSystemFileAckEventHandler)(System.Delegate.Combine(this.restoreSystemFileAckHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.restoreSystemFileAckHandler = ((__OBVODEXManager_RestoreSystemFileAckEventHandler)(System.Delegate.Remove(this.restoreSystemFileAckHandler, value)));
            }
        }
        
        public event __OBVODEXManager_EditSysNakEventHandler EditSysNak {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.editSysNakHandler = ((__OBVODEXManager_EditSysNakEventHandler)(System.Delegate.Combine(this.editSysNakHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.editSysNakHandler = ((__OBVODEXManager_EditSysNakEventHandler)(System.Delegate.Remove(this.editSysNakHandler, value)));
            }
        }
        
        public event __OBVODEXManager_EditSysAckEventHandler EditSysAck {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.editSysAckHandler = ((__OBVODEXManager_EditSysAckEventHandler)(System.Delegate.Combine(this.editSysAckHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.editSysAckHandler = ((__OBVODEXManager_EditSysAckEventHandler)(System.Delegate.Remove(this.editSysAckHandler, value)));
            }
        }
        
        public event __OBVODEXManager_BrowseNakEventHandler BrowseNak {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.browseNakHandler = ((__OBVODEXManager_BrowseNakEventHandler)(System.Delegate.Combine(this.browseNakHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.browseNakHandler = ((__OBVODEXManager_BrowseNakEventHandler)(System.Delegate.Remove(this.browseNakHandler, value)));
            }
        }
        
        /// <summary>
        /// Default event of the class, as named in DefaultEventAttribute. Its accessors follow the
        /// same locked Combine and Remove pattern as the other thirteen events.
        /// </summary>
        public event __OBVODEXManager_BrowseAckEventHandler BrowseAck {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.browseAckHandler = ((__OBVODEXManager_BrowseAckEventHandler)(System.Delegate.Combine(this.browseAckHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.browseAckHandler = ((__OBVODEXManager_BrowseAckEventHandler)(System.Delegate.Remove(this.browseAckHandler, value)));
            }
        }
        
        /// <summary>
        /// Returns the untyped array the COM object produces. Its element type and length are not
        /// known to this wrapper, so callers must inspect or cast the elements themselves.
        /// </summary>
        public virtual System.Array GetNetInfo() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetNetInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetNetInfo();
        }
        
        /// <summary>
        /// All four arguments are strings, so swapping them, for example user and pass, still
        /// compiles. They must be given in exactly the order the COM method declares. None is
        /// validated here.
        /// </summary>
        public virtual void LoadFirmwareAdmin(string mACAddress, string fpath, string user, string pass) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LoadFirmwareAdmin", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LoadFirmwareAdmin(mACAddress, fpath, user, pass);
        }
        
        /// <summary>
        /// Two-argument form of LoadFirmwareAdmin that takes no user or pass strings.
        /// </summary>
        public virtual void LoadFirmware(string mACAddress, string fpath) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LoadFirmware", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LoadFirmware(mACAddress, fpath);
        }
        
        /// <summary>
        /// Identified by an IP address string, whereas the firmware and diagnostics methods take a
        /// MAC string. No format check is made on either kind.
        /// </summary>
        public virtual void BackupSystemFile(string ipAddress, string filePath) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BackupSystemFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.BackupSystemFile(ipAddress, filePath);
        }
        
        /// <summary>
        /// Four strings forwarded in declared order, with the credentials last, matching the
        /// pattern of the other Admin methods.
        /// </summary>
        public virtual void RestoreSystemFileAdmin(string ipAddress, string filePath, string userName, string password) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RestoreSystemFileAdmin", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.RestoreSystemFileAdmin(ipAddress, filePath, userName, password);
        }
        
        public virtual void RestoreSystemFile(string ipAddress, string filePath) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RestoreSystemFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.RestoreSystemFile(ipAddress, filePath);
        }
        
        /// <summary>
        /// Six strings forwarded in declared order: MAC, name, IP, mask, then user name and
        /// password. A misplaced argument is not caught at compile time.
        /// </summary>
        public virtual void EditSystemAdmin(string sysMACAddress, string sysName, string sysIPAddress, string sysMask, string userName, string password) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EditSystemAdmin", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.EditSystemAdmin(sysMACAddress, sysName, sysIPAddress, sysMask, userName, password);
        }
        
        /// <summary>
        /// Form of EditSystemAdmin without the credential arguments.
        /// </summary>
        public virtual void EditSystem(string sysMACAddress, string sysName, string sysIPAddress, string sysMask) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EditSystem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.EditSystem(sysMACAddress, sysName, sysIPAddress, sysMask);
        }
        
        /// <summary>
        /// Takes the target MAC string and returns nothing. Unlike hard diagnostics, soft
        /// diagnostics have no stop method in this wrapper.
        /// </summary>
        public virtual void SoftDiagnostics(string mACAddress) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SoftDiagnostics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SoftDiagnostics(mACAddress);
        }
        
        /// <summary>
        /// Takes no address argument, so any target is decided inside the COM object rather than
        /// chosen by the caller.
        /// </summary>
        public virtual void StopHardDiagnostics() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StopHardDiagnostics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.StopHardDiagnostics();
        }
        
        public virtual void HardDiagnostics(string mACAddress) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HardDiagnostics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.HardDiagnostics(mACAddress);
        }
        
        /// <summary>
        /// The short result is returned unchanged; its meaning is defined by the COM object.
        /// </summary>
        public virtual short StopCapturing() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StopCapturing", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StopCapturing();
        }
        
        /// <summary>
        /// includeLog is forwarded as given, and the int result is returned unchanged.
        /// </summary>
        public virtual int StartCapturing(bool includeLog) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StartCapturing", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StartCapturing(includeLog);
        }
        
        /// <summary>
        /// Takes no arguments and returns nothing. NumSystems and the get_Sys methods read state
        /// held inside the COM object rather than anything returned here.
        /// </summary>
        public virtual void Browse() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Browse", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Browse();
        }
        
        /// <summary>
        /// Public under this name and also reached through the About box delegate set in the
        /// constructor. Both paths forward to the COM method showAboutBox.
        /// </summary>
        public virtual void CtlshowAboutBox() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlshowAboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.showAboutBox();
        }
        
        /// <summary>
        /// C# has no named properties that take parameters, so each indexed COM property appears as
        /// a get_ method taking the index. The index is forwarded with no bounds check against
        /// NumSystems.
        /// </summary>
        public virtual short get_SysCapabilities(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SysCapabilities", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SysCapabilities(index);
        }
        
        /// <summary>
        /// Returns the control's SISStatusConst type for the entry at index.
        /// </summary>
        public virtual AxOBVODEXMgr.SISStatusConst get_SysStatus(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SysStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SysStatus(index);
        }
        
        /// <summary>
        /// Same indexed pattern as the other get_Sys methods, returning a string from the COM
        /// object without a null check.
        /// </summary>
        public virtual string get_SysAccess(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SysAccess", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SysAccess(index);
        }
        
        public virtual string get_SysSerialNumber(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SysSerialNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SysSerialNumber(index);
        }
        
        public virtual string get_SysHardware(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SysHardware", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SysHardware(index);
        }
        
        public virtual string get_SysApplication(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SysApplication", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SysApplication(index);
        }
        
        public virtual string get_SysNetMask(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SysNetMask", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SysNetMask(index);
        }
        
        /// <summary>
        /// Returns a MAC string in whatever format the COM object produces. The same form is taken
        /// by methods such as LoadFirmware and EditSystem.
        /// </summary>
        public virtual string get_SysMACAddress(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SysMACAddress", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SysMACAddress(index);
        }
        
        /// <summary>
        /// Returns an IP string in whatever format the COM object produces. The same form is taken
        /// by BackupSystemFile and RestoreSystemFile.
        /// </summary>
        public virtual string get_SysIPAddress(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SysIPAddress", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SysIPAddress(index);
        }
        
        public virtual string get_SysType(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SysType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SysType(index);
        }
        
        /// <summary>
        /// Last of the indexed getters, following the same guard and forward pattern.
        /// </summary>
        public virtual string get_SysName(short index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SysName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SysName(index);
        }
        
        /// <summary>
        /// AxHost calls this after AttachInterfaces, so ocx is available for the connection point.
        /// Any exception is caught and dropped. If this fails, calls and properties still work, but
        /// no COM event ever reaches the handlers.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxOBVODEXManagerEventMulticaster(this);
                // The typeof argument names the outgoing interface whose connection point is
                // looked up on ocx. The sink passed alongside it has to answer calls for that
                // interface.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(AxOBVODEXMgr.__OBVODEXManager));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// AxHost calls this when the control is torn down, so the COM object stops calling into
        /// the sink. Exceptions are absorbed, including the one from a null cookie after a failed
        /// CreateSink, so teardown continues.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Casts the object returned by GetOcx to the control's interface. If the cast or the call
        /// throws, the exception is caught and ocx stays null, and every member then throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((AxOBVODEXMgr._OBVODEXManager)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Internal, so only code in this assembly can fire the event. The null check covers the
        /// case with no subscribers. Handlers run synchronously in subscription order, and an
        /// exception from one stops the rest and propagates to the caller of this method.
        /// </summary>
        internal void RaiseOnFirmwareLoadNak(object sender, __OBVODEXManager_FirmwareLoadNakEvent e) {
            if ((this.firmwareLoadNakHandler != null)) {
                this.firmwareLoadNakHandler(sender, e);
            }
        }
        
        internal void RaiseOnFirmwareLoadAck(object sender, __OBVODEXManager_FirmwareLoadAckEvent e) {
            if ((this.firmwareLoadAckHandler != null)) {
                this.firmwareLoadAckHandler(sender, e);
            }
        }
        
        internal void RaiseOnDiagnosticsNak(object sender, __OBVODEXManager_DiagnosticsNakEvent e) {
            if ((this.diagnosticsNakHandler != null)) {
                this.diagnosticsNakHandler(sender, e);
            }
        }
        
        internal void RaiseOnDiagnosticsAck(object sender, __OBVODEXManager_DiagnosticsAckEvent e) {
            if ((this.diagnosticsAckHandler != null)) {
                this.diagnosticsAckHandler(sender, e);
            }
        }
        
        /// <summary>
        /// sender and e are passed on unchanged, so handlers receive whatever sender and event
        /// object the caller supplied.
        /// </summary>
        internal void RaiseOnSystemCrashedWithLog(object sender, __OBVODEXManager_SystemCrashedWithLogEvent e) {
            if ((this.systemCrashedWithLogHandler != null)) {
                this.systemCrashedWithLogHandler(sender, e);
            }
        }
        
        internal void RaiseOnSystemCrashed(object sender, __OBVODEXManager_SystemCrashedEvent e) {
            if ((this.systemCrashedHandler != null)) {
                this.systemCrashedHandler(sender, e);
            }
        }
        
        internal void RaiseOnBackupSystemFileNak(object sender, __OBVODEXManager_BackupSystemFileNakEvent e) {
            if ((this.backupSystemFileNakHandler != null)) {
                this.backupSystemFileNakHandler(sender, e);
            }
        }
        
        internal void RaiseOnBackupSystemFileAck(object sender, __OBVODEXManager_BackupSystemFileAckEvent e) {
            if ((this.backupSystemFileAckHandler != null)) {
                this.backupSystemFileAckHandler(sender, e);
            }
        }
        
        internal void RaiseOnRestoreSystemFileNak(object sender, __OBVODEXManager_RestoreSystemFileNakEvent e) {
            if ((this.restoreSystemFileNakHandler != null)) {
                this.restoreSystemFileNakHandler(sender, e);
            }
        }
        
        internal void RaiseOnRestoreSystemFileAck(object sender, __OBVODEXManager_RestoreSystemFileAckEvent e) {
            if ((this.restoreSystemFileAckHandler != null)) {
                this.restoreSystemFileAckHandler(sender, e);
            }
        }
        
        internal void RaiseOnEditSysNak(object sender, __OBVODEXManager_EditSysNakEvent e) {
            if ((this.editSysNakHandler != null)) {
                this.editSysNakHandler(sender, e);
            }
        }
        
        internal void RaiseOnEditSysAck(object sender, __OBVODEXManager_EditSysAckEvent e) {
            if ((this.editSysAckHandler != null)) {
                this.editSysAckHandler(sender, e);
            }
        }
        
        internal void RaiseOnBrowseNak(object sender, __OBVODEXManager_BrowseNakEvent e) {
            if ((this.browseNakHandler != null)) {
                this.browseNakHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Fires BrowseAck, the designer's default event, using the same null check and synchronous
        /// invocation as the other RaiseOn methods.
        /// </summary>
        internal void RaiseOnBrowseAck(object sender, __OBVODEXManager_BrowseAckEvent e) {
            if ((this.browseAckHandler != null)) {
                this.browseAckHandler(sender, e);
            }
        }
    }
}
