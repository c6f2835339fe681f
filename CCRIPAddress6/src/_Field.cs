/*
 * Declares the dual interface behind FieldClass, so the native object can be reached by vtable
 * slot or through IDispatch by the listed DispIds. Vtable slots follow the order of declaration
 * here, not the DispIds, so moving a member shifts every later slot. Each setter takes its byte or
 * bool by ref with In and Out, so whatever the object leaves in the variable is marshaled back to
 * the caller.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
namespace CCRIPAddress6
{
    /// <summary>
    /// FHidden keeps the interface out of browsers; FNonExtensible says the object adds no members
    /// at run time.
    /// </summary>
    [ComImport()]
    [Guid("2410FD32-2F9D-11D3-B974-00C0DFE045F2")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface _Field
    {
        [DispId(1610809351)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool CanUndo();
        [DispId(1745027075)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        byte get_Max();
        [DispId(1745027075)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        void set_Max([In][Out] ref byte p0);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027074)]
        bool get_Locked();
        [DispId(1745027074)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        void set_Locked([In][Out] ref bool p0);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027073)]
        byte get_Min();
        [SpecialName]
        [DispId(1745027073)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void set_Min([In][Out] ref byte p0);

        [DispId(1610809352)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetFocus();
        [DispId(1610809353)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Undo();
        /// <summary>
        /// FUiDefault marks Value as the default member for tools.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1745027072)]
        [TypeLibFunc(TypeLibFuncFlags.FUiDefault)]
        [SpecialName]
        byte get_Value();
        [DispId(1745027072)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FUiDefault)]
        [SpecialName]
        void set_Value([In][Out] ref byte p0);
    }
}
