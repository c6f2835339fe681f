/*
 * Describes the events a native control raises, as an IDispatch-only source interface that the
 * control invokes on its sinks by DispId, plus one delegate per event whose parameters match that
 * event. Every event argument is passed by reference with In and Out, so a handler receives the
 * values and whatever it assigns is marshaled back to the caller; Click and DblClick carry no
 * arguments. The field events hand over the field object involved as a Field interface pointer.
 */
using System;
using System.ComponentModel;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
namespace CCRIPAddress6
{
    /// <summary>
    /// These delegates are ComVisible(false), so they stay managed-only; each one copies the
    /// parameter list of the interface method with the same name, including ref and MarshalAs, so a
    /// handler sees exactly the arguments the control sends.
    /// </summary>
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_ChangeEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref Field Field);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_ClickEventHandler();
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_DblClickEventHandler();
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_FieldGotFocusEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref Field Field);
    /// <summary>
    /// FieldLostFocus carries an int Value next to the field, while Field's own Value is a byte; as
    /// a ref int, a number the handler assigns goes back to the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_FieldLostFocusEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref Field Field, [In, Out] ref int Value);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_KeyDownEventHandler([In, Out] ref short KeyCode, [In, Out] ref short Shift);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_KeyPressEventHandler([In, Out] ref short KeyAscii);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_KeyUpEventHandler([In, Out] ref short KeyCode, [In, Out] ref short Shift);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_MouseDownEventHandler([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float X, [In, Out] ref float y);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_MouseMoveEventHandler([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float X, [In, Out] ref float y);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_MouseUpEventHandler([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float X, [In, Out] ref float y);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_OLECompleteDragEventHandler([In, Out] ref int Effect);
    /// <summary>
    /// Drag events pass VBRUN.DataObject as an interface pointer, and Effect, like AllowedEffects
    /// below, is an int in/out, so a handler's assignment reaches the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_OLEDragDropEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref VBRUN.DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float X, [In, Out] ref float y);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_OLEDragOverEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref VBRUN.DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float X, [In, Out] ref float y, [In, Out] ref short State);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_OLEGiveFeedbackEventHandler([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_OLESetDataEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref VBRUN.DataObject Data, [In, Out] ref short DataFormat);
    [ComVisible(false)]
    public delegate void __ccrpIPAddress_OLEStartDragEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref VBRUN.DataObject Data, [In, Out] ref int AllowedEffects);
    /// <summary>
    /// InterfaceIsIDispatch makes this a pure dispinterface: calls arrive through IDispatch::Invoke
    /// keyed by DispId, so unlike _Field the member order here has no effect, but changing a DispId
    /// unhooks that event.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [Guid("2410FD3B-2F9D-11D3-B974-00C0DFE045F2"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), ComImport()]
    public interface __ccrpIPAddress
    {
        /// <summary>
        /// PreserveSig, present on every member, keeps each void signature as written instead of
        /// applying the HRESULT-to-exception translation. DispIds 1 to 9 are the control's own
        /// events: Change is 1, FieldLostFocus 2, FieldGotFocus 3, then the drag events 4 to 9.
        /// </summary>
        [DispId(1)]
        [PreserveSig]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Change([In, Out, MarshalAs(UnmanagedType.Interface)] ref Field Field);
        [PreserveSig]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        void FieldLostFocus([In, Out, MarshalAs(UnmanagedType.Interface)] ref Field Field, [In, Out] ref int Value);
        [DispId(3)]
        [PreserveSig]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FieldGotFocus([In, Out, MarshalAs(UnmanagedType.Interface)] ref Field Field);
        /// <summary>
        /// DispIds -600 through -607 are the standard OLE stock-event ids for click, double click,
        /// key down, press and up, and mouse down, move and up, not ids the control chose itself.
        /// </summary>
        [DispId(-600)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void Click();
        [DispId(-601)]
        [PreserveSig]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DblClick();
        /// <summary>
        /// MouseDown, MouseMove and MouseUp take the same four by-reference arguments, Button and
        /// Shift as shorts and X and y as floats, so one handler shape serves all three.
        /// </summary>
        [PreserveSig]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-605)]
        void MouseDown([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float X, [In, Out] ref float y);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        [DispId(-606)]
        void MouseMove([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float X, [In, Out] ref float y);
        [DispId(-607)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void MouseUp([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float X, [In, Out] ref float y);
        /// <summary>
        /// KeyDown and KeyUp pass KeyCode and Shift, KeyPress only KeyAscii; all are shorts by
        /// reference, so a value assigned in the handler is marshaled back to the caller.
        /// </summary>
        [PreserveSig]
        [DispId(-602)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void KeyDown([In, Out] ref short KeyCode, [In, Out] ref short Shift);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-603)]
        [PreserveSig]
        void KeyPress([In, Out] ref short KeyAscii);
        [DispId(-604)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void KeyUp([In, Out] ref short KeyCode, [In, Out] ref short Shift);
        /// <summary>
        /// OLEDragOver is the only drag event with a State argument, and together with OLEDragDrop
        /// the only ones carrying the mouse buttons, Shift and the X and y position.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void OLEDragOver([In, Out, MarshalAs(UnmanagedType.Interface)] ref VBRUN.DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float X, [In, Out] ref float y, [In, Out] ref short State);
        [PreserveSig]
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OLEGiveFeedback([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
        [DispId(6)]
        [PreserveSig]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OLESetData([In, Out, MarshalAs(UnmanagedType.Interface)] ref VBRUN.DataObject Data, [In, Out] ref short DataFormat);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        [PreserveSig]
        void OLEStartDrag([In, Out, MarshalAs(UnmanagedType.Interface)] ref VBRUN.DataObject Data, [In, Out] ref int AllowedEffects);
        [DispId(8)]
        [PreserveSig]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OLEDragDrop([In, Out, MarshalAs(UnmanagedType.Interface)] ref VBRUN.DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float X, [In, Out] ref float y);
        /// <summary>
        /// OLECompleteDrag and OLEGiveFeedback are the two drag events without a DataObject; this
        /// one receives only Effect.
        /// </summary>
        [PreserveSig]
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OLECompleteDrag([In, Out] ref int Effect);
    }
}
