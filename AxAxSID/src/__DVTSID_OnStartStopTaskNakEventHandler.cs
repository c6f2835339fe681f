/*
 * Handler signature receiving the sender and a __DVTSID_OnStartStopTaskNakEvent with nErrorCode.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_OnStartStopTaskNakEventHandler(object sender, __DVTSID_OnStartStopTaskNakEvent e);
}
