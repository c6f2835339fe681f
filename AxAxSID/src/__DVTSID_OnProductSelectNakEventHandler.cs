/*
 * Handler signature receiving the sender and a __DVTSID_OnProductSelectNakEvent with nErrorCode.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_OnProductSelectNakEventHandler(object sender, __DVTSID_OnProductSelectNakEvent e);
}
