/*
 * Lets managed code create a native COM object and call it as a class, where every member is an
 * extern call that the runtime forwards to that object instead of running managed code. Three byte
 * values and one bool are read and written through get_/set_ pairs that share a DispId, alongside
 * focus and undo calls; the class keeps no state of its own.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
namespace CCRIPAddress6
{
    /// <summary>
    /// The Guid is the class id used when the object is created; ClassInterfaceType.None generates
    /// no class interface, so members are reached through _Field and Field, and the order they are
    /// listed in here does not matter.
    /// </summary>
    [Guid("2410FD33-2F9D-11D3-B974-00C0DFE045F2")]
    [ComImport, ClassInterface(ClassInterfaceType.None)]
    public class FieldClass : _Field, Field
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809351)]
        public virtual extern bool CanUndo();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall), DispId(1745027075)]
        public virtual extern byte get_Max();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027074)]
        public virtual extern bool get_Locked();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027074)]
        public virtual extern void set_Locked([In][Out] ref bool p0);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027073)]
        public virtual extern byte get_Min();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809352)]
        public virtual extern void SetFocus();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809353)]
        public virtual extern void Undo();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1745027072)]
        [TypeLibFunc(TypeLibFuncFlags.FUiDefault)]
        public virtual extern byte get_Value();
        [SpecialName]
        [DispId(1745027075)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Max([In][Out] ref byte p0);

        [TypeLibFunc(TypeLibFuncFlags.FUiDefault), SpecialName, MethodImpl(MethodImplOptions.InternalCall), DispId(1745027072)]
        public virtual extern void set_Value([In][Out] ref byte p0);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027073)]
        public virtual extern void set_Min([In][Out] ref byte p0);
    }
}
