/*
 * Handler signature receiving the sender and a __DVTSID_OnInspectModeNakEvent with nErrorCode.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_OnInspectModeNakEventHandler(object sender, __DVTSID_OnInspectModeNakEvent e);
}
