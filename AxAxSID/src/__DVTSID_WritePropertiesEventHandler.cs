/*
 * Handler signature receiving the sender and a __DVTSID_WritePropertiesEvent holding propBag.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_WritePropertiesEventHandler(object sender, __DVTSID_WritePropertiesEvent e);
}
