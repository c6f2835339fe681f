/*
 * Declares the managed face of a COM ActiveX control, so .NET code can create it and call it as a
 * normal class. Every member is extern with InternalCall, so the runtime forwards each call to the
 * COM object by its DispId and marshals strings as BSTR. Per-system values are read through get_
 * accessors that take a short index, and settings sit in get/set properties that the control keeps
 * between calls. Actions such as Browse, diagnostics, file backup and restore and firmware loading
 * are methods, and the events come in Ack/Nak pairs named after those actions. Warning 1591 is
 * silenced here because most public members have no XML comment, and the restore at the end keeps
 * that to this file.
 */
#pragma warning disable 1591

namespace AxOBVODEXMgr
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport makes constructing this class create the COM object with this GUID, so the control
    /// must be registered on the machine. The ComSourceInterfaces string lists the event interface
    /// names, each ended by a null, with a second null closing the list. ClassInterfaceType.None
    /// means no class interface is generated, so clients bind through the implemented interfaces.
    /// </summary>
    [ComImport()]
    [Guid("4AE9FF79-07E1-4C77-B32B-F25BF17CA2D2")]
    [TypeLibType(TypeLibTypeFlags.FControl)]
    [ComSourceInterfaces("AxOBVODEXMgr.__OBVODEXManager\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class OBVODEXManagerClass : _OBVODEXManager, OBVODEXManager, __OBVODEXManager_Event
    {
        
        /// <summary>
        /// SpecialName marks these get_ methods as property accessors that take an argument, which
        /// C# can only call as methods, for example get_SysType(0). The index is a 16-bit short,
        /// and nothing on the managed side checks its range before the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030018)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SysType([In()] short index);
        
        /// <summary>
        /// Returns the address as a BSTR converted to a managed string, and no parsing or format
        /// check is done on this side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030017)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SysIPAddress([In()] short index);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030016)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SysMACAddress([In()] short index);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030015)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SysNetMask([In()] short index);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030014)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SysApplication([In()] short index);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030013)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SysHardware([In()] short index);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030012)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SysSerialNumber([In()] short index);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030011)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SysAccess([In()] short index);
        
        /// <summary>
        /// The status comes back as its integer value cast to SISStatusConst, so a value the enum
        /// does not name still arrives, and Enum.IsDefined is needed to tell it apart from the
        /// three named states.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030010)]
        public virtual extern SISStatusConst get_SysStatus([In()] short index);
        
        /// <summary>
        /// Comes back as a raw short, with no enum to check it against.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x6803000f)]
        public virtual extern short get_SysCapabilities([In()] short index);
        
        /// <summary>
        /// DispId -552 is the standard about-box dispatch ID that ActiveX containers call to show
        /// the control's about dialog.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void showAboutBox();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030023)]
        public virtual extern void Browse();
        
        /// <summary>
        /// The bool is marshalled as a COM VARIANT_BOOL, and the returned int is passed through
        /// without being read here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030024)]
        public virtual extern int StartCapturing([In()] bool includeLog);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030025)]
        public virtual extern short StopCapturing();
        
        /// <summary>
        /// The MAC address string goes to the control as given, so its format is whatever the COM
        /// side accepts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030026)]
        public virtual extern void HardDiagnostics([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030027)]
        public virtual extern void StopHardDiagnostics();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030028)]
        public virtual extern void SoftDiagnostics([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030029)]
        public virtual extern void EditSystem([In()] [MarshalAs(UnmanagedType.BStr)] string SysMACAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string SysName, [In()] [MarshalAs(UnmanagedType.BStr)] string SysIPAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string SysMask);
        
        /// <summary>
        /// Same four arguments as EditSystem, plus a user name and password sent as BSTR strings in
        /// the same call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003002a)]
        public virtual extern void EditSystemAdmin([In()] [MarshalAs(UnmanagedType.BStr)] string SysMACAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string SysName, [In()] [MarshalAs(UnmanagedType.BStr)] string SysIPAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string SysMask, [In()] [MarshalAs(UnmanagedType.BStr)] string userName, [In()] [MarshalAs(UnmanagedType.BStr)] string password);
        
        /// <summary>
        /// Restore and backup pick the target system by IP address, while diagnostics and firmware
        /// loading pick it by MAC address.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003002b)]
        public virtual extern void RestoreSystemFile([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string filePath);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003002c)]
        public virtual extern void RestoreSystemFileAdmin([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string filePath, [In()] [MarshalAs(UnmanagedType.BStr)] string userName, [In()] [MarshalAs(UnmanagedType.BStr)] string password);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003002d)]
        public virtual extern void BackupSystemFile([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string filePath);
        
        /// <summary>
        /// The firmware file path is passed as a string, and the managed side does not check that
        /// the file exists.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003002f)]
        public virtual extern void LoadFirmware([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string fpath);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030030)]
        public virtual extern void LoadFirmwareAdmin([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string fpath, [In()] [MarshalAs(UnmanagedType.BStr)] string user, [In()] [MarshalAs(UnmanagedType.BStr)] string pass);
        
        /// <summary>
        /// The return type is an untyped System.Array, so callers must check its rank and element
        /// type at run time before casting or indexing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003004b)]
        public virtual extern System.Array GetNetInfo();

        /// <summary>
        /// Name of the system at index; the wrapper reads it beside get_SysIPAddress after BrowseAck.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030019)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SysName([In()] short index);

        /// <summary>
        /// The properties of _OBVODEXManager, with the DispIds the wrapper gives them.
        /// </summary>
        [DispId(1745027099)]
        public virtual extern short NumSystems { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        /// <summary>
        /// Only a getter is declared, so assigning state does not compile.
        /// </summary>
        [DispId(1745027098)]
        public virtual extern CtrlState state { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        /// <summary>
        /// Each set is forwarded to the control as a property put in the same call, so a new value
        /// takes effect in the COM object at once.
        /// </summary>
        [DispId(1745027086)]
        public virtual extern int TCPPort { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027085)]
        public virtual extern int EditTO { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027084)]
        public virtual extern int DiagMsgTO { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// These timeout values are plain ints, and no range is checked before they are handed to
        /// the control.
        /// </summary>
        [DispId(1745027083)]
        public virtual extern int BrowseTO { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027082)]
        public virtual extern int SysFileTO { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// The bool is marshalled as VARIANT_BOOL in both directions.
        /// </summary>
        [DispId(1745027081)]
        public virtual extern bool EraseFlashOnDwnld { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Both the getter and the setter marshal the path as a BSTR.
        /// </summary>
        [DispId(1745027080)]
        public virtual extern string FWKPath { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(1745027079)]
        public virtual extern CodeType CodeLoading { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// The option properties use three different enum types, optsNoIgn, optsAll and optsNoApp,
        /// so the compiler only accepts values of the type each property declares.
        /// </summary>
        [DispId(1745027078)]
        public virtual extern optsNoIgn ProdOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027077)]
        public virtual extern optsAll EtherTermOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027076)]
        public virtual extern optsAll ModMasterOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027075)]
        public virtual extern optsAll BackScriptsOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027074)]
        public virtual extern optsNoApp TerminalOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027073)]
        public virtual extern optsNoApp IOParamsOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027072)]
        public virtual extern optsNoApp SecurityOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// The control's events, one per method of __OBVODEXManager. The runtime serves them
        /// through __OBVODEXManager_EventProvider, as __OBVODEXManager_Event names it.
        /// </summary>
        public virtual extern event __OBVODEXManager_BrowseAckEventHandler BrowseAck;
        public virtual extern event __OBVODEXManager_BrowseNakEventHandler BrowseNak;
        public virtual extern event __OBVODEXManager_EditSysAckEventHandler EditSysAck;
        public virtual extern event __OBVODEXManager_EditSysNakEventHandler EditSysNak;
        public virtual extern event __OBVODEXManager_RestoreSystemFileAckEventHandler RestoreSystemFileAck;
        public virtual extern event __OBVODEXManager_RestoreSystemFileNakEventHandler RestoreSystemFileNak;
        public virtual extern event __OBVODEXManager_BackupSystemFileAckEventHandler BackupSystemFileAck;
        public virtual extern event __OBVODEXManager_BackupSystemFileNakEventHandler BackupSystemFileNak;
        /// <summary>
        /// SystemCrashed and SystemCrashedWithLog are separate events, so a handler attached to one
        /// does not receive the other.
        /// </summary>
        public virtual extern event __OBVODEXManager_SystemCrashedEventHandler SystemCrashed;
        public virtual extern event __OBVODEXManager_SystemCrashedWithLogEventHandler SystemCrashedWithLog;
        public virtual extern event __OBVODEXManager_DiagnosticsAckEventHandler DiagnosticsAck;
        public virtual extern event __OBVODEXManager_DiagnosticsNakEventHandler DiagnosticsNak;
        public virtual extern event __OBVODEXManager_FirmwareLoadAckEventHandler FirmwareLoadAck;
        /// <summary>
        /// Adding or removing a handler on any of these events goes through the runtime's COM event
        /// plumbing, not through a field on this class.
        /// </summary>
        public virtual extern event __OBVODEXManager_FirmwareLoadNakEventHandler FirmwareLoadNak;
    }

    /// <summary>
    /// The GUID gives the enum its identity in the control's type library.
    /// </summary>
    [Guid("038A8219-7861-4D21-B6B5-37FA0E3275D0")]
    public enum SISStatusConst
    {
        Normal = 0,
        diagnostics = 1,
        /// <summary>
        /// Crashing is negative, so an ordered test such as status &gt; Normal, meant to catch any
        /// abnormal state, misses it: -1 is less than 0. Compare with == instead.
        /// </summary>
        Crashing = -1,
    }
}
#pragma warning restore 1591
