/*
 * Handler signature receiving the sender and a __DVTSID_OnRenameSelectedProductNakEvent with
 * nErrorCode.
 */
namespace AxAxSID
{
	public delegate void __DVTSID_OnRenameSelectedProductNakEventHandler(object sender, __DVTSID_OnRenameSelectedProductNakEvent e);
}
