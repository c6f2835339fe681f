/*
 * Handler signature receiving the sender and a __DVTSID_OnTriggerModeNakEvent with nErrorCode.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_OnTriggerModeNakEventHandler(object sender, __DVTSID_OnTriggerModeNakEvent e);
}
