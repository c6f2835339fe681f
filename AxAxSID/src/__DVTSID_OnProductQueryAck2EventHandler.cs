/*
 * Handler signature receiving the sender and a __DVTSID_OnProductQueryAck2Event with product data.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_OnProductQueryAck2EventHandler(object sender, __DVTSID_OnProductQueryAck2Event e);
}
