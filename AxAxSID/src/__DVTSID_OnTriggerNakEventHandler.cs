/*
 * Handler signature receiving the sender and a __DVTSID_OnTriggerNakEvent with nErrorCode.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_OnTriggerNakEventHandler(object sender, __DVTSID_OnTriggerNakEvent e);
}
