/*
 * Handler signature receiving the sender and a __DVTSID_OnProductQueryAckEvent with product data.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_OnProductQueryAckEventHandler(object sender, __DVTSID_OnProductQueryAckEvent e);
}
