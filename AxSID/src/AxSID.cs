/*
 * Declares the managed view of an ActiveX control's event source. The pieces are a dispatch-only
 * COM interface whose 28 members are the control's events, and one non-COM delegate type for each
 * event with the same parameters. Each event is identified by its DispId, and callers reach it
 * through IDispatch::Invoke. Mouse events carry button, shift and coordinates. Image events carry
 * an ID or an array. Most requests come as Ack/Nak pairs, where each Nak adds one short error
 * code. The last three members pass property-bag persistence through the same dispatch path.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AxSID
{
	#region ActiveX event delegates

	/// <summary>
	/// Not COM-visible: these delegates exist only for managed hosts and must keep the same
	/// parameter list, order and ref-ness as the matching __DVTSID method.
	/// </summary>
	[ComVisible(false)]
	public delegate void __DVTSID_MouseUpEventHandler([In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float x, [In][Out] ref float y);

	/// <summary>
	/// MouseDown, MouseMove and MouseUp share one parameter shape. Every parameter is an [In][Out]
	/// ref, so values a handler writes are marshalled back to the caller after it returns.
	/// </summary>
	[ComVisible(false)]
	public delegate void __DVTSID_MouseDownEventHandler([In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float x, [In][Out] ref float y);

	/// <summary>
	/// InitProperties takes no arguments, unlike ReadProperties and WriteProperties, which receive
	/// the property bag.
	/// </summary>
	[ComVisible(false)]
	public delegate void __DVTSID_InitPropertiesEventHandler();

	[ComVisible(false)]
	public delegate void __DVTSID_MouseMoveEventHandler([In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float x, [In][Out] ref float y);

	/// <summary>
	/// UnmanagedType.Interface passes the PropertyBag as a COM interface pointer. Because it is
	/// ref, a handler can also replace the reference the caller sees.
	/// </summary>
	[ComVisible(false)]
	public delegate void __DVTSID_WritePropertiesEventHandler([MarshalAs(UnmanagedType.Interface)] [In][Out] ref VBRUN.PropertyBag PropBag);

	[ComVisible(false)]
	public delegate void __DVTSID_ReadPropertiesEventHandler([MarshalAs(UnmanagedType.Interface)] [In][Out] ref VBRUN.PropertyBag PropBag);

	[ComVisible(false)]
	public delegate void __DVTSID_ClickEventHandler();

	[ComVisible(false)]
	public delegate void __DVTSID_DragEventHandler();

	[ComVisible(false)]
	public delegate void __DVTSID_OnImageEventHandler();

	/// <summary>
	/// ImageID is a double passed by reference, so a handler's change flows back to the caller.
	/// </summary>
	[ComVisible(false)]
	public delegate void __DVTSID_OnImage2EventHandler([In][Out] ref double ImageID);

	/// <summary>
	/// A ref System.Array marshals as a SAFEARRAY. The signature fixes neither rank nor element
	/// type, so a handler has to inspect the array it receives.
	/// </summary>
	[ComVisible(false)]
	public delegate void __DVTSID_OnImageWithInfoEventHandler([In][Out] ref Array ImageInfo);

	[ComVisible(false)]
	public delegate void __DVTSID_OnTriggerAckEventHandler();

	/// <summary>
	/// Each Nak delegate takes a single short error code by reference, while its Ack counterpart
	/// takes nothing.
	/// </summary>
	[ComVisible(false)]
	public delegate void __DVTSID_OnTriggerNakEventHandler([In][Out] ref short nErrorCode);

	/// <summary>
	/// UnmanagedType.Struct on an object parameter marshals it as a VARIANT, so the product info
	/// reaches the handler untyped.
	/// </summary>
	[ComVisible(false)]
	public delegate void __DVTSID_OnProductQueryAckEventHandler([MarshalAs(UnmanagedType.Struct)] [In][Out] ref object m_ProductInfo, [In][Out] ref int NumProducts, [In][Out] ref short CurrentProdID);

	/// <summary>
	/// Same count and current-ID parameters as OnProductQueryAck, but the first argument is a
	/// SAFEARRAY rather than a VARIANT.
	/// </summary>
	[ComVisible(false)]
	public delegate void __DVTSID_OnProductQueryAck2EventHandler([In][Out] ref Array m_ProdInfo, [In][Out] ref int NumProducts, [In][Out] ref short CurrentProdID);

	[ComVisible(false)]
	public delegate void __DVTSID_OnProductQueryNakEventHandler([In][Out] ref short nErrorCode);

	[ComVisible(false)]
	public delegate void __DVTSID_OnProductSelectAckEventHandler();

	[ComVisible(false)]
	public delegate void __DVTSID_OnProductSelectNakEventHandler([In][Out] ref short nErrorCode);

	[ComVisible(false)]
	public delegate void __DVTSID_OnTriggerModeAckEventHandler();

	[ComVisible(false)]
	public delegate void __DVTSID_OnTriggerModeNakEventHandler([In][Out] ref short nErrorCode);

	[ComVisible(false)]
	public delegate void __DVTSID_OnInspectModeAckEventHandler();

	[ComVisible(false)]
	public delegate void __DVTSID_OnInspectModeNakEventHandler([In][Out] ref short nErrorCode);

	[ComVisible(false)]
	public delegate void __DVTSID_OnPaintEventHandler();

	[ComVisible(false)]
	public delegate void __DVTSID_OnConnectEventHandler();

	[ComVisible(false)]
	public delegate void __DVTSID_OnRenameSelectedProductAckEventHandler();

	[ComVisible(false)]
	public delegate void __DVTSID_OnRenameSelectedProductNakEventHandler([In][Out] ref short nErrorCode);

	[ComVisible(false)]
	public delegate void __DVTSID_OnStartStopTaskAckEventHandler();

	[ComVisible(false)]
	public delegate void __DVTSID_OnStartStopTaskNakEventHandler([In][Out] ref short nErrorCode);
	#endregion


	#region ActiveX event interfaces

	/// <summary>
	/// ComImport with this Guid ties the declaration to an existing COM interface. FHidden hides it
	/// from type browsers, FNonExtensible states it has no members beyond those listed, and
	/// FDispatchable marks it as IDispatch-based. InterfaceIsIDispatch makes every call go through
	/// Invoke by DispId, so the DispIds, not the member order, must match the control.
	/// </summary>
	[ComImport()]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[Guid("5B8F5B56-46F0-4928-96A5-2E37E9E07458")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface __DVTSID
	{
		/// <summary>
		/// DispIds run from 1 to 28 with no gaps. Changing any value would route that event to the
		/// wrong member or to none.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(1)]
		void MouseDown([In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float x, [In][Out] ref float y);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(2)]
		void MouseMove([In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float x, [In][Out] ref float y);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(3)]
		void MouseUp([In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float x, [In][Out] ref float y);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(4)]
		void Click();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(5)]
		void Drag();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(6)]
		void OnImage();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(7)]
		void OnImage2([In][Out] ref double ImageID);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(8)]
		void OnImageWithInfo([In][Out] ref Array ImageInfo);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(9)]
		void OnTriggerAck();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(10)]
		void OnTriggerNak([In][Out] ref short nErrorCode);
		/// <summary>
		/// The VARIANT marshalling here must stay identical to the OnProductQueryAck delegate's, or
		/// managed handlers and the dispatch signature will disagree.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(11)]
		void OnProductQueryAck([MarshalAs(UnmanagedType.Struct)] [In][Out] ref object m_ProductInfo, [In][Out] ref int NumProducts, [In][Out] ref short CurrentProdID);
		/// <summary>
		/// OnProductQueryAck2 pairs with OnProductQueryAck at adjacent DispIds 11 and 12. Both
		/// share OnProductQueryNak at 13 for failure.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(12)]
		void OnProductQueryAck2([In][Out] ref Array m_ProdInfo, [In][Out] ref int NumProducts, [In][Out] ref short CurrentProdID);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(13)]
		void OnProductQueryNak([In][Out] ref short nErrorCode);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(14)]
		void OnProductSelectAck();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(15)]
		void OnProductSelectNak([In][Out] ref short nErrorCode);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(16)]
		void OnTriggerModeAck();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(17)]
		void OnTriggerModeNak([In][Out] ref short nErrorCode);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(18)]
		void OnInspectModeAck();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(19)]
		void OnInspectModeNak([In][Out] ref short nErrorCode);
		/// <summary>
		/// OnPaint and OnConnect carry no arguments, so only the event itself is signalled.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(20)]
		void OnPaint();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(21)]
		void OnConnect();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(22)]
		void OnRenameSelectedProductAck();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(23)]
		void OnRenameSelectedProductNak([In][Out] ref short nErrorCode);
		/// <summary>
		/// OnStartStopTaskAck at 24 and OnStartStopTaskNak at 25 are the last Ack/Nak pair before
		/// the hidden persistence members.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(24)]
		void OnStartStopTaskAck();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(25)]
		void OnStartStopTaskNak([In][Out] ref short nErrorCode);
		/// <summary>
		/// TypeLibFunc FHidden hides WriteProperties, ReadProperties and InitProperties from type
		/// browsers, but they are still dispatched by DispId 26–28 like the other events.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(26)]
		void WriteProperties([MarshalAs(UnmanagedType.Interface)] [In][Out] ref VBRUN.PropertyBag PropBag);
		/// <summary>
		/// ReadProperties uses the same PropertyBag marshalling as WriteProperties, as an interface
		/// pointer passed by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(27)]
		void ReadProperties([MarshalAs(UnmanagedType.Interface)] [In][Out] ref VBRUN.PropertyBag PropBag);
		/// <summary>
		/// InitProperties is the only persistence event with no property bag, and at DispId 28 it
		/// is the highest DispId in the interface.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(28)]
		void InitProperties();
	}

	#endregion
}
