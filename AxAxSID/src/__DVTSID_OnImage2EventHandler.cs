/*
 * Handler signature receiving the sender and a __DVTSID_OnImage2Event carrying imageID.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_OnImage2EventHandler(object sender, __DVTSID_OnImage2Event e);
}
