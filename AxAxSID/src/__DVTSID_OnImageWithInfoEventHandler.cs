/*
 * Handler signature receiving the sender and a __DVTSID_OnImageWithInfoEvent carrying imageInfo.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_OnImageWithInfoEventHandler(object sender, __DVTSID_OnImageWithInfoEvent e);
}
