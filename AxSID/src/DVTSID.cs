using System.Runtime.InteropServices;

namespace AxSID
{
	/// <summary>
	/// The coclass interface of the control: _DVTSID and its events in one type, with the GUID of
	/// _DVTSID. CoClass lets "new DVTSID()" create DVTSIDClass.
	/// </summary>
	[ComImport()]
	[Guid("48EE3CB7-E034-4B76-B5CA-1EFBD51550A6")]
	[CoClass(typeof(DVTSIDClass))]
	public interface DVTSID : _DVTSID, __DVTSID_Event
	{
	}

	/// <summary>
	/// The control's events as managed events, one per method of __DVTSID. ComEventInterface tells
	/// the runtime that __DVTSID_EventProvider serves them through the __DVTSID connection point.
	/// </summary>
	[ComEventInterface(typeof(__DVTSID), typeof(__DVTSID_EventProvider))]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ComVisible(false)]
	public interface __DVTSID_Event
	{
		event __DVTSID_MouseDownEventHandler MouseDown;
		event __DVTSID_MouseMoveEventHandler MouseMove;
		event __DVTSID_MouseUpEventHandler MouseUp;
		event __DVTSID_ClickEventHandler Click;
		event __DVTSID_DragEventHandler Drag;
		event __DVTSID_OnImageEventHandler OnImage;
		event __DVTSID_OnImage2EventHandler OnImage2;
		event __DVTSID_OnImageWithInfoEventHandler OnImageWithInfo;
		event __DVTSID_OnTriggerAckEventHandler OnTriggerAck;
		event __DVTSID_OnTriggerNakEventHandler OnTriggerNak;
		event __DVTSID_OnProductQueryAckEventHandler OnProductQueryAck;
		event __DVTSID_OnProductQueryAck2EventHandler OnProductQueryAck2;
		event __DVTSID_OnProductQueryNakEventHandler OnProductQueryNak;
		event __DVTSID_OnProductSelectAckEventHandler OnProductSelectAck;
		event __DVTSID_OnProductSelectNakEventHandler OnProductSelectNak;
		event __DVTSID_OnTriggerModeAckEventHandler OnTriggerModeAck;
		event __DVTSID_OnTriggerModeNakEventHandler OnTriggerModeNak;
		event __DVTSID_OnInspectModeAckEventHandler OnInspectModeAck;
		event __DVTSID_OnInspectModeNakEventHandler OnInspectModeNak;
		event __DVTSID_OnPaintEventHandler OnPaint;
		event __DVTSID_OnConnectEventHandler OnConnect;
		event __DVTSID_OnRenameSelectedProductAckEventHandler OnRenameSelectedProductAck;
		event __DVTSID_OnRenameSelectedProductNakEventHandler OnRenameSelectedProductNak;
		event __DVTSID_OnStartStopTaskAckEventHandler OnStartStopTaskAck;
		event __DVTSID_OnStartStopTaskNakEventHandler OnStartStopTaskNak;
		event __DVTSID_WritePropertiesEventHandler WriteProperties;
		event __DVTSID_ReadPropertiesEventHandler ReadProperties;
		event __DVTSID_InitPropertiesEventHandler InitProperties;
	}
}
