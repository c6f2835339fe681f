/*
 * Declares a dispatch-only COM interface of fourteen notification methods: six Ack and Nak result
 * pairs plus two crash reports. Each method has a .NET delegate with the same signature, so
 * managed handlers can be attached to those notifications. Callers bind each method through its
 * DispId number, not its position, so the numbers must stay fixed. Three option enums share one
 * numbering, so a value from a narrower set keeps its meaning when read as the full set.
 */
namespace AxOBVODEXMgr
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// The interface is hidden, non-extensible and IDispatch-based, so a COM caller invokes members
    /// by numeric DispId. Changing a DispId breaks the binding to the COM side even if the method
    /// name stays the same.
    /// </summary>
    [ComImport()]
    [Guid("A2697C7D-BBD5-4D74-A31D-307594794C77")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __OBVODEXManager
    {
        
        /// <summary>
        /// PreserveSig with InternalCall means the runtime supplies the body through COM interop
        /// and no HRESULT is turned into an exception. Because the methods return void, data flows
        /// back only through ref parameters.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BrowseAck([In()] short NumSys);
        
        /// <summary>
        /// Each Nak method takes error by ref, marked In and Out. The error code is marshaled in,
        /// and any value a handler writes to it is copied back to the caller when the call returns.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BrowseNak([In()] [Out()] ref short error);
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void EditSysAck([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress);
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void EditSysNak([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] [Out()] ref short error);
        
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RestoreSystemFileAck([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress);
        
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RestoreSystemFileNak([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress, [In()] [Out()] ref short error);
        
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BackupSystemFileAck([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress);
        
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BackupSystemFileNak([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress, [In()] [Out()] ref short error);
        
        /// <summary>
        /// The index is a short, so it ranges from -32768 to 32767. A crash report carries the MAC
        /// address and this index; the variant at DispId 10 also passes a BSTR log text.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SystemCrashed([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] short index);
        
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SystemCrashedWithLog([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] short index, [In()] [MarshalAs(UnmanagedType.BStr)] string log);
        
        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DiagnosticsAck([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress);
        
        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DiagnosticsNak([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] [Out()] ref short error);
        
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void FirmwareLoadAck([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress);
        
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void FirmwareLoadNak([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] [Out()] ref short error);
    }
    
    /// <summary>
    /// Each delegate repeats one interface method's parameters and marshaling attributes exactly,
    /// and ComVisible(false) keeps it out of the exported type library. If a method's signature
    /// changes, its delegate must change to match or handlers will no longer fit.
    /// </summary>
    [ComVisible(false)]
    public delegate void __OBVODEXManager_BrowseAckEventHandler([In()] short NumSys);
    
    /// <summary>
    /// Here too error is passed by ref, so a handler can change the code before it goes back to the
    /// COM side.
    /// </summary>
    [ComVisible(false)]
    public delegate void __OBVODEXManager_BrowseNakEventHandler([In()] [Out()] ref short error);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_EditSysAckEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_EditSysNakEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] [Out()] ref short error);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_RestoreSystemFileAckEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_RestoreSystemFileNakEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress, [In()] [Out()] ref short error);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_BackupSystemFileAckEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_BackupSystemFileNakEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string IpAddress, [In()] [Out()] ref short error);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_SystemCrashedEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] short index);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_SystemCrashedWithLogEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] short index, [In()] [MarshalAs(UnmanagedType.BStr)] string log);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_DiagnosticsAckEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_DiagnosticsNakEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] [Out()] ref short error);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_FirmwareLoadAckEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress);
    
    [ComVisible(false)]
    public delegate void __OBVODEXManager_FirmwareLoadNakEventHandler([In()] [MarshalAs(UnmanagedType.BStr)] string MACAddress, [In()] [Out()] ref short error);
    
    /// <summary>
    /// The three values use 0, 1 and 2, and the two narrower enums reuse the same numbers for the
    /// same meanings.
    /// </summary>
    [Guid("E1122353-7999-40B4-BFAE-1E5C674CB7AA")]
    public enum optsAll
    {
        
        allOverwrite = 0,
        
        allIgnore = 1,
        
        allAppend = 2,
    }
    
    /// <summary>
    /// Leaves out the append value 2, keeping overwrite at 0 and ignore at 1, as in optsAll.
    /// </summary>
    [Guid("BC960DBD-EEB8-44A9-8582-FC2CC68BFE59")]
    public enum optsNoApp
    {
        
        nAppOverwrite = 0,
        
        nAppIgnore = 1,
    }
    
    /// <summary>
    /// Skips 1 instead of renumbering, so nIgnAppend is 2 and casting it to optsAll gives
    /// allAppend. Renumbering it to 1 would make it read as allIgnore.
    /// </summary>
    [Guid("65C04112-48EB-43BB-A2FE-72CC328A8B19")]
    public enum optsNoIgn
    {
        
        nIgnOverwrite = 0,
        
        nIgnAppend = 2,
    }
}
