/*
 * Handler signature receiving the sender and a __DVTSID_OnProductQueryNakEvent with nErrorCode.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_OnProductQueryNakEventHandler(object sender, __DVTSID_OnProductQueryNakEvent e);
}
