/*
 * Handler signature receiving the sender and a __DVTSID_ReadPropertiesEvent holding propBag.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_ReadPropertiesEventHandler(object sender, __DVTSID_ReadPropertiesEvent e);
}
