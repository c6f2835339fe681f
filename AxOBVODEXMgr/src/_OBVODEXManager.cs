/*
 * Declares the control's dispatch interface as managed code sees it: settings as properties,
 * per-system values read through get_ methods that take a short index, and operations for
 * browsing, diagnostics, editing, backup, restore and firmware loading. OBVODEXManagerClass
 * implements it with the same DispIds, and the OBVODEXManager coclass interface joins it with
 * __OBVODEXManager_Event, so one object both takes these calls and raises the control's events.
 * The operations that return void give no result from the call itself, while __OBVODEXManager
 * declares Ack and Nak callbacks. Any DispId changed here must be changed in OBVODEXManagerClass
 * too, or the two declarations reach different members.
 */
namespace AxOBVODEXMgr
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The control's own interface, which AxOBVODEXManager holds once the control is attached: the
    /// properties and methods the wrapper forwards, each with the DispId the wrapper and
    /// OBVODEXManagerClass give it. The files hold no interface id for it, so the GUID below is a
    /// new one made for this declaration. Calls therefore go through IDispatch by DispId alone,
    /// which needs neither the control's interface id nor its vtable order.
    /// </summary>
    [ComImport()]
    [Guid("04D2C1F2-ADF4-4396-B760-17395ED0CC15")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FOleAutomation)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _OBVODEXManager
    {
        /// <summary>
        /// The decimal DispIds share the 0x6803xxxx range of the hex getter ids: 1745027072 is
        /// 0x68030000, so SecurityOpts through TCPPort take 0x00 to 0x0E, the indexed getters 0x0F
        /// to 0x19, and state and NumSystems 0x1A and 0x1B; a new member must not reuse any of
        /// them.
        /// </summary>
        [DispId(1745027099)]
        short NumSystems { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        /// <summary>
        /// Get-only, so the control's state can be read through this interface but never set; the
        /// value arrives as a CtrlState.
        /// </summary>
        [DispId(1745027098)]
        CtrlState state { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        /// <summary>
        /// The int goes to the control unchanged, with no range check on the managed side, so a
        /// value such as 70000, above the largest TCP port 65535, still reaches the control.
        /// </summary>
        [DispId(1745027086)]
        int TCPPort { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// EditTO, DiagMsgTO, BrowseTO and SysFileTO are plain ints; their unit is decided by the
        /// control, not by this declaration.
        /// </summary>
        [DispId(1745027085)]
        int EditTO { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027084)]
        int DiagMsgTO { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027083)]
        int BrowseTO { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027082)]
        int SysFileTO { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027081)]
        bool EraseFlashOnDwnld { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027080)]
        string FWKPath { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(1745027079)]
        CodeType CodeLoading { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// ProdOpts takes optsNoIgn, whose members are 0 and 2; a cast such as (optsNoIgn)1
        /// compiles and sends 1 unchecked, so assign named members.
        /// </summary>
        [DispId(1745027078)]
        optsNoIgn ProdOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// The three option enums share numbers, 0 overwrite, 1 ignore, 2 append, but each property
        /// accepts only its own enum type at compile time.
        /// </summary>
        [DispId(1745027077)]
        optsAll EtherTermOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027076)]
        optsAll ModMasterOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027075)]
        optsAll BackScriptsOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027074)]
        optsNoApp TerminalOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027073)]
        optsNoApp IOParamsOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(1745027072)]
        optsNoApp SecurityOpts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// C# has no named indexed properties, so each per-system value is a SpecialName get_
        /// method taking a short index; a caller holding an int needs an explicit cast, as in
        /// (short)i.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030018)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SysType([In()] short index);

        /// <summary>
        /// Declared out of numeric order, between 0x68030018 and 0x68030017, because dispatch goes
        /// by DispId and declaration order has no effect.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030019)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SysName([In()] short index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030017)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SysIPAddress([In()] short index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030016)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SysMACAddress([In()] short index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030015)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SysNetMask([In()] short index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030014)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SysApplication([In()] short index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030013)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SysHardware([In()] short index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030012)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SysSerialNumber([In()] short index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030011)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SysAccess([In()] short index);

        /// <summary>
        /// The enum comes back as its integer value; SISStatusConst names 0, 1 and -1.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x68030010)]
        SISStatusConst get_SysStatus([In()] short index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x6803000f)]
        short get_SysCapabilities([In()] short index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-552)]
        void showAboutBox();

        /// <summary>
        /// Returns void, so the call gives the caller nothing; the event interface's BrowseAck
        /// later passes a short NumSys, the same type as NumSystems.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030023)]
        void Browse();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030024)]
        int StartCapturing([In()] bool includeLog);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030025)]
        short StopCapturing();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030026)]
        void HardDiagnostics([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030027)]
        void StopHardDiagnostics();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030028)]
        void SoftDiagnostics([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030029)]
        void EditSystem([In()] [MarshalAs(UnmanagedType.BStr)] string SysMACAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string SysName, [In()] [MarshalAs(UnmanagedType.BStr)] string SysIPAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string SysMask);

        /// <summary>
        /// Takes EditSystem's four strings in the same order with user name and password appended,
        /// each sent as a BSTR like the others.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003002a)]
        void EditSystemAdmin([In()] [MarshalAs(UnmanagedType.BStr)] string SysMACAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string SysName, [In()] [MarshalAs(UnmanagedType.BStr)] string SysIPAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string SysMask, [In()] [MarshalAs(UnmanagedType.BStr)] string userName, [In()] [MarshalAs(UnmanagedType.BStr)] string password);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003002b)]
        void RestoreSystemFile([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string filePath);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003002c)]
        void RestoreSystemFileAdmin([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string filePath, [In()] [MarshalAs(UnmanagedType.BStr)] string userName, [In()] [MarshalAs(UnmanagedType.BStr)] string password);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003002d)]
        void BackupSystemFile([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string filePath);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003002f)]
        void LoadFirmware([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string fpath);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030030)]
        void LoadFirmwareAdmin([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string fpath, [In()] [MarshalAs(UnmanagedType.BStr)] string user, [In()] [MarshalAs(UnmanagedType.BStr)] string pass);

        /// <summary>
        /// Its DispId 0x6003004b lies well past the 0x60030023 to 0x60030030 block of the other
        /// methods; the runtime turns the returned SAFEARRAY into a System.Array.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003004b)]
        System.Array GetNetInfo();
    }
}
