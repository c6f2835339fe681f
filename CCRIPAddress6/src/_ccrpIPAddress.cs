using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
namespace CCRIPAddress6
{
    /// <summary>
    /// The control's own interface, which AxccrpIPAddress holds once the control is attached, with
    /// every member the wrapper calls and the DispIds the wrapper gives them. The files hold no
    /// interface id for it, so the GUID below is a new one made for this declaration; calls go
    /// through IDispatch, which needs neither that id nor the vtable order. Members the wrapper
    /// gives no DispId are left without one, so they are looked up by name.
    /// </summary>
    [ComImport()]
    [Guid("48251A78-3DEF-4CAF-AA13-E891FF2D2230")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _ccrpIPAddress
    {
        [DispId(-520)]
        ipaAppearanceConstants Appearance { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(1745027080)]
        bool Blank { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(-504)]
        ipaBorderStyleConstants BorderStyle { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(1745027079)]
        double ComCtlVer { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(-514)]
        bool Enabled { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-512)]
        stdole.StdFont Font { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(-515)]
        int hWnd { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(1745027076)]
        stdole.StdPicture MouseIcon { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(1745027075)]
        VBRUN.MousePointerConstants MousePointer { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(1745027074)]
        ipaDropModeConstants OLEDropMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// The wrapper reads these as get_ methods: the address as a number and as text, the
        /// selected field, the OLE foreground colour (uint, as GetColorFromOleColor takes it), the
        /// current field's index and whether the context menu is on.
        /// </summary>
        int Value { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        string Text { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        Field SelectedItem { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        uint ForeColor { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        int CurrentField { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        bool ContextMenu { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetFocusToFirstBlankField();
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Refresh();
        /// <summary>
        /// Both arguments are optional and by reference, as the wrapper passes them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Ping([In, Out, Optional, MarshalAs(UnmanagedType.BStr)] ref string address, [In, Out, Optional] ref int timeOut);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OLEDrag();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetCurrentIP();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Field Fields([In, Out] ref int index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Clear();
        [MethodImpl(MethodImplOptions.InternalCall)]
        void About();
    }

    /// <summary>
    /// The coclass interface of one address field, with the GUID of _Field; the events and the
    /// wrapper pass fields as this type.
    /// </summary>
    [ComImport()]
    [Guid("2410FD32-2F9D-11D3-B974-00C0DFE045F2")]
    [CoClass(typeof(FieldClass))]
    public interface Field : _Field
    {
    }

    /// <summary>
    /// The control's property enums. No member is named by the wrapper, so none is declared; the
    /// values pass through as numbers.
    /// </summary>
    public enum ipaAppearanceConstants
    {
    }

    public enum ipaBorderStyleConstants
    {
    }

    public enum ipaDropModeConstants
    {
    }
}
